Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
''' <summary>
''' Data access for the scenarios of a risk study. Methods that take an IDataBase run on the
''' caller's connection; the rest get their own from LocalizadorAccesoDatos.
''' </summary>
Public Class DaoEstudioEscenario
    Implements IDaoEstudioEscenario
#Region "Estudio_EstudioEscenario"

	''' <summary>
	''' Returns the link between a scenario and a study. An empty table means the pair is not
	''' linked.
	''' </summary>
	Function ConsultarEstudioEscenarioPoridEscenarioAndidEstudio(ByVal idEscenario As Integer, ByVal idEstudio As Integer) As DsEstudioEscenario Implements IDaoEstudioEscenario.ConsultarEstudioEscenarioPoridEscenarioAndidEstudio
		Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		Dim StrQuery As String
		' ObjResultado is the typed dataset handed back, and ObjDataset is an untyped buffer that
		' ExecuteQuery fills. Its first table is then copied into the typed table with Merge.
		' Every query method in this class follows this two-dataset pattern, so a caller never
		' sees the raw DataSet.
		Dim ObjResultado As New DsEstudioEscenario
		Dim ObjDataset As New DataSet

		' Nothing limits the result to one row. If EstudioEscenario holds the same scenario and
		' study pair more than once, every matching row is returned. A test on Count therefore
		' tells linked from not linked, but not how many links exist.
		StrQuery = "SELECT * FROM EstudioEscenario WHERE idEscenario = @idEscenario " & _
					" AND idEstudio = @idEstudio"

		' New CmdParameter(n) declares an upper bound of n, so it holds n + 1 elements. The bound
		' must match the number of initializers: here 1 for two parameters.
		Dim ArrParameters() As CmdParameter = New CmdParameter(1) _
		{New CmdParameter("@idEscenario", idEscenario), _
		New CmdParameter("@idEstudio", idEstudio)}

		' ExecuteQuery fills the DataSet passed by reference instead of returning a table. That is
		' why ObjDataset is created before the call and read afterwards.
		ObjDb.ExecuteQuery(ObjDataset, StrQuery, CommandType.Text, ArrParameters)

		' Merge matches columns by name. The SELECT column names and aliases must therefore match
		' the typed table's columns, or the values land in extra columns the typed rows do not
		' expose. Tables(0) assumes ExecuteQuery filled at least one table.
		ObjResultado.TblEstudioEscenario.Merge(ObjDataset.Tables(0))
		' Each call returns a new DsEstudioEscenario, so later changes a caller makes to its rows
		' do not reach the database unless passed back to one of the write methods below.
		Return ObjResultado
	End Function

	Public Sub EliminarRelacionEscenarioProceso(ByVal dsEscenarioEstudio As DsEstudioEscenario, ByVal db As IDataBase) Implements IDaoEstudioEscenario.EliminarRelacionEscenarioProceso
	End Sub

	''' <summary>
	''' Runs on the IDataBase passed in, not on one from the locator, so the insert goes through the
	''' caller's connection. SCOPE_IDENTITY returns the identity created by this INSERT only, not
	''' one created by a trigger.
	''' </summary>
	Function InsertarEstudioEscenario(ByVal estudioEscenario As DsEstudioEscenario.TblEstudioEscenarioRow, ByVal db As IDataBase) As Integer Implements IDaoEstudioEscenario.InsertarEstudioEscenario
		Dim intId As Integer
		Dim strQuery As String

		' The INSERT and the SELECT SCOPE_IDENTITY run as one batch in one command. Because of
		' that, the SELECT runs in the same scope as the insert and returns its key. Sent as two
		' separate commands, SCOPE_IDENTITY would no longer see the insert's scope.
		strQuery = "INSERT INTO EstudioEscenario (" & _
						"	idEscenario," & _
						"	idEstudio, idUsuario" & _
						") VALUES(" & _
						"	@idEscenario," & _
						"	@idEstudio, @idUsuario" & _
						"); " & _
						"SELECT SCOPE_IDENTITY(); "

		' Three slots, one per placeholder. The values are read through the typed row's
		' properties, and such a property throws if its column holds DBNull. The caller must
		' therefore fill idEscenario, idEstudio and idUsuario before calling.
		Dim ArrParameters() As CmdParameter = New CmdParameter(2) _
		{ _
			New CmdParameter("@idEscenario", estudioEscenario.idEscenario), _
			New CmdParameter("@idEstudio", estudioEscenario.idEstudio), _
			New CmdParameter("@idUsuario", estudioEscenario.idUsuario)}

		' ExecuteScalar yields the first column of the first result row, here the value from
		' SCOPE_IDENTITY. SQL Server types that value as numeric, and assigning it to an Integer
		' converts it implicitly. A key above Integer.MaxValue would overflow on this assignment.
		intId = db.ExecuteScalar(strQuery, CommandType.Text, ArrParameters)

		' Writes the new key back into the row, so the caller's row can be used for later updates
		' without reloading.
		estudioEscenario.idEstudioEscenario = intId

		' The same key is both written into the row and returned, so callers may use either one.
		Return intId
	End Function

	''' <summary>
	''' Removes only the EstudioEscenario row, on the caller's connection. Rows that reference it
	''' are not touched here.
	''' </summary>
	Sub EliminarEstudioEscenario(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoEstudioEscenario.EliminarEstudioEscenario
		Dim strQuery As String

		' The match is on idEstudioEscenario alone. An id with no row deletes nothing, and the
		' statement itself raises no error.
		strQuery = "DELETE FROM EstudioEscenario WHERE idEstudioEscenario = @idEstudioEscenario"

		Dim ArrParameters() As CmdParameter = New CmdParameter(0) _
		{ _
			New CmdParameter("@idEstudioEscenario", id)}

		' The delete runs on the db passed in. If the database enforces references from other
		' tables to this row, it refuses the delete while those rows exist, and the error surfaces
		' from ExecuteCommand. For that case, EliminarEstudioEscenarioCascada hands the work to a
		' stored procedure instead.
		db.ExecuteCommand(strQuery, CommandType.Text, ArrParameters)
	End Sub

	''' <summary>
	''' Deletion is left to the stored procedure. It runs on the caller's connection, in its
	''' transaction.
	''' </summary>
	Sub EliminarEstudioEscenarioCascada(ByVal idEstudioEscenario As Integer, ByVal db As IDataBase) Implements IDaoEstudioEscenario.EliminarEstudioEscenarioCascada
		Dim strQuery As String

		' Only the procedure name goes in the command text. CommandType.StoredProcedure makes the
		' provider call it directly, so the string has no EXEC and no placeholders. The
		' procedure's parameter must be named @idEstudioEscenario to match the single CmdParameter
		' below.
		strQuery = "SP_EliminarEstudioEscenario"

		Dim ArrParameters() As CmdParameter = New CmdParameter(0) {New CmdParameter("@idEstudioEscenario", idEstudioEscenario)}

		' ExecuteNonQuery is used here, while the plain delete uses ExecuteCommand. Both run on
		' the same db argument, so the two deletes can take part in the same unit of work the
		' caller controls.
		db.ExecuteNonQuery(strQuery, CommandType.StoredProcedure, ArrParameters)
	End Sub

	''' <summary>
	''' Lists every scenario linked to one study, one row per EstudioEscenario link, ordered by
	''' scenario id. The comma-separated FROM with the ee.idEscenario = e.idEscenario filter behaves
	''' as an inner join, so a link whose Escenario row is missing does not appear.
	''' </summary>
	Function ConsultarEscenariosPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioEscenario Implements IDaoEstudioEscenario.ConsultarEscenariosPorIdEstudio
		Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		Dim StrQuery As String
		Dim ObjResultado As New DsEstudioEscenario
		Dim ObjDataset As New DataSet

		' ISNULL turns a missing opinion into a single space, so reading opiniondisenador from the
		' typed row does not throw on DBNull.
		StrQuery = "SELECT e.idEscenario, e.descripcionEscenario, ee.idEstudioEscenario, ee.idEstudio, ISNULL(ee.opinionDisenador, ' ' )" & _
					" AS opiniondisenador" & _
					" FROM Escenario e,EstudioEscenario ee" & _
					" WHERE ee.idEstudio = @idEstudio" & _
					" AND ee.idEscenario=e.idEscenario ORDER BY e.idEscenario"

		Dim ArrParameters() As CmdParameter = New CmdParameter(0) _
		{New CmdParameter("@idEstudio", idEstudio)}

		ObjDb.ExecuteQuery(ObjDataset, StrQuery, CommandType.Text, ArrParameters)

		' Only the five selected columns are filled in each merged row. The other typed columns of
		' TblEstudioEscenario stay DBNull, and reading them through the typed properties throws.
		' Callers must use only idEscenario, descripcionEscenario, idEstudioEscenario, idEstudio
		' and opiniondisenador from this result.
		ObjResultado.TblEstudioEscenario.Merge(ObjDataset.Tables(0))
		Return ObjResultado
	End Function

	''' <summary>
	''' Builds the full threat table for one scenario link. It covers each threat's probability,
	''' impact and inherent-risk texts and values, the risk level colour, the company and method
	''' names, and the scenario. Each row also carries idEstudioAmenaza and
	''' idEstudioAmenazaEscenario, so the caller can write back to either link table.
	''' </summary>
	Function ConsultarAmenazasPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza Implements IDaoEstudioEscenario.ConsultarAmenazasPorIdEstudioEscenario
		Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		Dim StrQuery As String
		Dim ObjResultado As New DsEstudioAmenaza
		Dim ObjDataset As New DataSet

        ' The Criticidad join keeps a threat only when its stored idRiesgoInherente equals the
        ' risk that Criticidad assigns to its probability and impact pair. A threat whose stored
        ' risk disagrees with that matrix silently drops out. Every join is inner, so threats
        ' lacking a frequency, loss range or inherent risk are also omitted.
        StrQuery = "SELECT  a.idAmenaza ,a.descripcionAmenaza," & _
                    " d.texto as descripcionProbabilidad ," & _
                    " p.valorProbabilidad,di.texto as descripcionImpacto," & _
                    " i.valorImpacto," & _
                    " dr.texto as descripcionRiesgoInherente," & _
                    " ri.valorRiesgoInherente," & _
                    " ea.idRiesgoInherente," & _
                    " nr.colorNivel," & _
                    " ea.idEstudioAmenaza," & _
                    " eae.idEstudioAmenazaEscenario," & _
                    " e.nombreEmpresa,m.nombreMetodo,es.descripcionEscenario,es.idEscenario" & _
                    " FROM Amenaza a, EstudioAmenazaEscenario eae, EstudioAmenaza ea," & _
                    " DescripcionModificada d, Probabilidad p, FrecuenciaOcurrenciaEmpresa foe," & _
                    " ProbabilidadEmpresa pe, DescripcionModificada di," & _
                    " Impacto i, RangoPerdidaEmpresa rpe, ImpactoEmpresa ie," & _
                    " DescripcionModificada dr, RiesgoInherente ri, RiesgoInherenteEmpresa rie ,Criticidad c,NivelRiesgo nr," & _
                    " Empresa e, MetodoEvaluacion m," & _
                    " EstudioEscenario ee, Escenario es" & _
                    " WHERE eae.idEstudioEscenario = @idEstudioEscenario " & _
                    " AND eae.idEstudioAmenaza=ea.idEstudioAmenaza" & _
                    " AND ea.idAmenaza=a.idAmenaza" & _
                    " AND ea.idFrecuencia = foe.idFrecuencia" & _
                    " AND foe.idProbabilidad = p.idProbabilidad" & _
                    " AND p.idProbabilidad = pe.idProbabilidad" & _
                    " AND pe.idDescripcion = d.idDescripcion" & _
                    " AND foe.idEmpresa = pe.idEmpresa" & _
                    " AND ea.idRango = rpe.idRango" & _
                    " AND rpe.idImpacto=i.idImpacto" & _
                    " AND i.idImpacto=ie.idImpacto" & _
                    " AND ie.idDescripcion = di.idDescripcion" & _
                    " AND rpe.idEmpresa = ie.idEmpresa" & _
                    " AND ie.idEmpresa = pe.idEmpresa" & _
                    " AND ea.idRiesgoInherente = ri.idRiesgo" & _
                    " AND ri.idRiesgo = rie.idRiesgo" & _
                    " AND rie.idDescripcion=dr.idDescripcion" & _
                    " AND rie.idEmpresa = ie.idEmpresa" & _
                    " AND c.idImpacto = i.idImpacto" & _
                    " AND c.idProbabilidad = p.idProbabilidad" & _
                    " AND c.idRiesgo=ri.idRiesgo" & _
                    " AND ri.idNivel =nr.idNivel" & _
                    " AND e.idEmpresa = ea.idEmpresa" & _
                    " AND m.idMetodo = e.idMetodo" & _
                    " AND ee.idEstudio = ea.idEstudio" & _
                    " AND eae.idEstudioEscenario = ee.idEstudioEscenario" & _
                    " AND es.idEscenario = ee.idEscenario" & _
                    " AND a.idAmenaza IN (SELECT RiesgoAmenaza.idAmenaza" & _
                    " FROM RiesgoAmenaza INNER JOIN RiesgoAmenazaEstudio" & _
                    " ON RiesgoAmenazaEstudio.idRiesgoAmenaza = RiesgoAmenaza.idRiesgoAmenaza" & _
                    " INNER JOIN  EstudioCategoria" & _
                    " ON EstudioCategoria.idEstudioCategoria = RiesgoAmenazaEstudio.idEstudioCategoria" & _
                    " WHERE EstudioCategoria.idEstudio = ea.idEstudio AND EstudioCategoria.seleccionCategoria = 1)" & _
                    " ORDER BY a.idAmenaza "

		' The IN subquery is correlated on ea.idEstudio. A threat passes only when some
		' RiesgoAmenaza row for it is tied, through RiesgoAmenazaEstudio, to a category of that
		' same study whose seleccionCategoria is 1. A threat in an unselected category drops out
		' even though its EstudioAmenazaEscenario row exists.
		Dim ArrParameters() As CmdParameter = New CmdParameter(0) _
		{New CmdParameter("@idEstudioEscenario", idEstudioEscenario)}

		ObjDb.ExecuteQuery(ObjDataset, StrQuery, CommandType.Text, ArrParameters)

		' Merge appends rows in the order the query returned them. Because the typed table starts
		' empty, TblEstudioAmenaza keeps the ORDER BY a.idAmenaza order.
		ObjResultado.TblEstudioAmenaza.Merge(ObjDataset.Tables(0))
		Return ObjResultado
	End Function

	''' <summary>
	''' The two numbers are points on the scale, not keys. For example, valorProbabilidad 3 and
	''' valorImpacto 4 select threats whose frequency maps to a probability valued 3 and whose loss
	''' range maps to an impact valued 4. The result has only seven columns, so the risk, colour,
	''' company and method columns stay DBNull.
	''' </summary>
	Function ConsultarAmenazasPorIdEstudioEscenarioAndValorProbabilidadAndValorImpacto( _
		 ByVal idEstudioEscenario As Integer, ByVal valorProbabilidad As Integer, _
			   ByVal valorImpacto As Integer) As DsEstudioAmenaza Implements IDaoEstudioEscenario.ConsultarAmenazasPorIdEstudioEscenarioAndValorProbabilidadAndValorImpacto

		Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		Dim StrQuery As String
		Dim ObjResultado As New DsEstudioAmenaza
		Dim ObjDataset As New DataSet

        ' Returns the threats of one scenario that fall in one cell of the probability and impact
        ' matrix. Both values are compared against valorProbabilidad and valorImpacto, not against
        ' ids. The same company and selected-category rules as the full threat list apply. No
        ' ORDER BY, so row order is not guaranteed.
        StrQuery = "SELECT a.idAmenaza, a.descripcionAmenaza, ee.idEstudioEscenario," & _
                    " dm1.texto as descripcionProbabilidad, p.valorProbabilidad," & _
                    " dm2.texto as descripcionImpacto, i.valorImpacto" & _
                    " FROM Amenaza a, EstudioAmenaza ea, EstudioEscenario ee," & _
                    " EstudioAmenazaEscenario eae,Probabilidad p, Impacto i," & _
                    " ProbabilidadEmpresa pe, ImpactoEmpresa ie," & _
                    " FrecuenciaOcurrenciaEmpresa foe, RangoPerdidaEmpresa r," & _
                    " DescripcionModificada dm1, DescripcionModificada dm2" & _
                    " WHERE(ee.idEstudioEscenario = @idEstudioEscenario)" & _
                    " AND ee.idEstudioEscenario = eae.idEstudioEscenario" & _
                    " AND eae.idEstudioAmenaza = ea.idEstudioAmenaza" & _
                    " AND ea.idAmenaza = a.idAmenaza" & _
                    " AND p.valorProbabilidad = @valorProbabilidad" & _
                    " AND p.idProbabilidad = foe.idProbabilidad" & _
                    " AND foe.idFrecuencia = ea.idFrecuencia" & _
                    " AND p.idProbabilidad = pe.idProbabilidad" & _
                    " AND pe.idDescripcion = dm1.idDescripcion" & _
                    " AND pe.idEmpresa = foe.idEmpresa" & _
                    " AND i.valorImpacto = @valorImpacto" & _
                    " AND i.idImpacto = r.idImpacto" & _
                    " AND r.idRango = ea.idRango" & _
                    " AND i.idImpacto = ie.idImpacto" & _
                    " AND r.idEmpresa = ie.idEmpresa" & _
                    " AND ie.idDescripcion = dm2.idDescripcion" & _
                    " AND  pe.idEmpresa = ie.idEmpresa" & _
                    " AND ie.idEmpresa = ea.idEmpresa" & _
                    " AND a.idAmenaza IN (SELECT RiesgoAmenaza.idAmenaza" & _
                    " FROM RiesgoAmenaza INNER JOIN RiesgoAmenazaEstudio" & _
                    " ON RiesgoAmenazaEstudio.idRiesgoAmenaza = RiesgoAmenaza.idRiesgoAmenaza" & _
                    " INNER JOIN  EstudioCategoria" & _
                    " ON EstudioCategoria.idEstudioCategoria = RiesgoAmenazaEstudio.idEstudioCategoria" & _
                    " WHERE EstudioCategoria.idEstudio = ea.idEstudio AND EstudioCategoria.seleccionCategoria = 1) "

		' The last company filter in the query, ie.idEmpresa = ea.idEmpresa, pins the probability,
		' impact and description rows to the company recorded on the threat itself. As a result,
		' each threat gets its own company's labels for the matched cell.
		Dim ArrParameters() As CmdParameter = New CmdParameter(2) _
		{New CmdParameter("@idEstudioEscenario", idEstudioEscenario), _
		 New CmdParameter("@valorProbabilidad", valorProbabilidad), _
		  New CmdParameter("@valorImpacto", valorImpacto)}

		ObjDb.ExecuteQuery(ObjDataset, StrQuery, CommandType.Text, ArrParameters)

		ObjResultado.TblEstudioAmenaza.Merge(ObjDataset.Tables(0))
		Return ObjResultado
	End Function

	''' <summary>
	''' Reads one link by its own key. Through ee.*, the merged row carries every EstudioEscenario
	''' column whose name matches a typed column, including the Monitoreo and Auditoria percentages.
	''' The joined e.idEmpresa also comes back, giving the caller the scenario's company without a
	''' second query.
	''' </summary>
	Public Function ConsultarEstudioEscenarioPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioEscenario Implements IDaoEstudioEscenario.ConsultarEstudioEscenarioPorIdEstudioEscenario
		Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		Dim StrQuery As String
		Dim ObjResultado As New DsEstudioEscenario
		Dim ObjDataset As New DataSet

        ' Returns the link row with all its columns, plus the scenario description and company. An
        ' empty table means the id does not exist.
        StrQuery = "SELECT e.descripcionEscenario, e.idEmpresa, ee.* FROM EstudioEscenario ee,Escenario e WHERE ee.idEstudioEscenario = @idEstudioEscenario " & _
                    " AND ee.idEscenario = e.idEscenario"

		Dim ArrParameters() As CmdParameter = New CmdParameter(0) _
		{New CmdParameter("@idEstudioEscenario", idEstudioEscenario)}

		' An id with no link, or a link whose scenario row is missing, leaves ObjDataset.Tables(0)
		' empty. The merge then produces an empty typed table rather than an error.
		ObjDb.ExecuteQuery(ObjDataset, StrQuery, CommandType.Text, ArrParameters)

		ObjResultado.TblEstudioEscenario.Merge(ObjDataset.Tables(0))
		Return ObjResultado
	End Function

#End Region

#Region "EstudioAmenaza"

	''' <summary>
	''' Counts how many of the scenario's threat rows have all three criteria set. For example, five
	''' rows for the link where two lack criterio3 give 3. A row with any one of the three still
	''' NULL is not counted.
	''' </summary>
	Public Function ContarProteccionExistenteEnEstudioAmenazaEscenario(ByVal idEstudioEscenario As Integer) As Integer Implements IDaoEstudioEscenario.ContarProteccionExistenteEnEstudioAmenazaEscenario
		Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		Dim StrQuery As String

		' Counts the scenario's threat rows whose three criteria are all filled. COUNT returns 0
		' rather than NULL when none match, so CInt always receives a number.
		StrQuery = "SELECT COUNT(*) FROM EstudioAmenazaEscenario WHERE " & _
					" idEstudioEscenario = @idEstudioEscenario" & _
					" AND criterio1 IS NOT NULL" & _
					" AND criterio2 IS NOT NULL" & _
					" AND criterio3 IS NOT NULL"

		' One slot for the single placeholder. The count is scoped to the link id only, not to the
		' study or the company.
		Dim ArrParameters() As CmdParameter = New CmdParameter(0) _
		{New CmdParameter("@idEstudioEscenario", idEstudioEscenario)}

		Return CInt(ObjDb.ExecuteScalar(StrQuery, CommandType.Text, ArrParameters))
	End Function

#End Region

#Region "OpinionDiseñador"

	''' <summary>
	''' Only the first row of TblEstudioEscenario is saved. An empty table throws on
	''' TblEstudioEscenario(0), and extra rows are ignored. Reading a typed column that holds DBNull
	''' throws, so opiniondisenador must be set.
	''' </summary>
	Public Sub GuardarOpinionDiseñador(ByVal estudioEscenario As DsEstudioEscenario) Implements IDaoEstudioEscenario.GuardarOpinionDiseñador
		' The row values are read before anything is sent, so an empty TblEstudioEscenario fails
		' before the database is touched.
		Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		Dim StrQuery As String

		' An id with no row updates nothing and raises no error. The opinion is written exactly as
		' the row holds it. A row loaded by ConsultarEscenariosPorIdEstudio carries a single space
		' for a missing opinion, so saving it back unchanged stores that space instead of NULL.
		StrQuery = "UPDATE EstudioEscenario SET opinionDisenador = @opinionDisenador" & _
					" WHERE idEstudioEscenario = @idEstudioEscenario"

		Dim ArrParameters() As CmdParameter = New CmdParameter(1) _
			 {New CmdParameter("@opinionDisenador", estudioEscenario.TblEstudioEscenario(0).opiniondisenador), _
			   New CmdParameter("@idEstudioEscenario", estudioEscenario.TblEstudioEscenario(0).idEstudioEscenario)}

		ObjDb.ExecuteCommand(StrQuery, CommandType.Text, ArrParameters)
	End Sub

#End Region

#Region "Escenario"
	''' <summary>
	''' Reads idProteccionEmpresa, porcentajePE and porcentajeRR from the row and stores them in the
	''' scenario's Monitoreo columns. The caller must fill those three fields, not the
	''' Monitoreo-named ones.
	''' </summary>
	Public Sub ActualizarPerfilRiesgoMonitoreoPorEscenario(ByVal datosEscenario As DsEstudioEscenario.TblEstudioEscenarioRow, ByVal db As IDataBase) Implements IDaoEstudioEscenario.ActualizarPerfilRiesgoMonitoreoPorEscenario
		Dim StrQuery As String

		' The whole scenario profile for the current monitoring is kept on EstudioEscenario
		' itself. This is separate from the per-round copies in EstudioEscenarioMonitoreo, which
		' the methods further down read and write.
		StrQuery = "UPDATE EstudioEscenario SET idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo, " & _
						"proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, " & _
						"riesgoResidualMonitoreo = @riesgoResidualMonitoreo" & _
						" WHERE idEstudioEscenario = @idEstudioEscenario"

		' Four slots for four placeholders.
		' ConsultarPorcentajesProteccionExistenteAndRiesgoResidualMonitoreoPorEscenario fills
		' porcentajePE, but it does not select idProteccionEmpresa or porcentajeRR. A row taken
		' from it must have those two set before this call, or their typed getters throw on
		' DBNull.
		Dim ArrParameters() As CmdParameter = New CmdParameter(3) _
			{New CmdParameter("@idEstudioEscenario", datosEscenario.idEstudioEscenario), _
			  New CmdParameter("@idProteccionEmpresaMonitoreo", datosEscenario.idProteccionEmpresa), _
			 New CmdParameter("@proteccionExistenteMonitoreo", datosEscenario.porcentajePE), _
			 New CmdParameter("@riesgoResidualMonitoreo", datosEscenario.porcentajeRR)}

		db.ExecuteCommand(StrQuery, CommandType.Text, ArrParameters)
	End Sub

	''' <summary>
	''' Averages the monitored protection of the scenario's threats that have controls. Grouping on
	''' one link's ids yields at most one row. The joins to pee, pe, ri and a select none of their
	''' columns, but a threat lacking a matching row in any of them is left out of the average.
	''' </summary>
	Function ConsultarPorcentajesProteccionExistenteAndRiesgoResidualMonitoreoPorEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioEscenario Implements IDaoEstudioEscenario.ConsultarPorcentajesProteccionExistenteAndRiesgoResidualMonitoreoPorEscenario
		Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		Dim ObjResultado As New DsEstudioEscenario
		Dim ObjDataset As New DataSet
		Dim strQuery As String


        ' ROUND(AVG(...), 2) averages only threats with tieneControl = 1, and AVG skips NULL
        ' values. Example: 70, 85 and 90 give 81.67. With no qualifying threat, GROUP BY returns
        ' no row at all rather than a zero.
        strQuery = "SELECT ee.idEstudioEscenario, ee.idEstudio, e.idEscenario, " & _
                "ROUND(AVG(ea.proteccionExistenteMonitoreo),2) AS porcentajePE" & _
                " FROM EstudioAmenazaEscenario eae,Escenario e, EstudioEscenario ee, EstudioAmenaza ea," & _
                " ProtExistenteRiesgoResidualEmpresa pee, ProtExistenteRiesgoResidual pe, RiesgoInherente ri, Amenaza a" & _
                " WHERE ee.idEstudioEscenario = @idEstudioEscenario AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa" & _
                " AND pee.idProteccion = pe.idProteccion AND ea.idRiesgoInherente = ri.idRiesgo AND eae.idEstudioEscenario = ee.idEstudioEscenario" & _
                " AND eae.idEstudioAmenaza = ea.idEstudioAmenaza AND ee.idEscenario = e.idEscenario" & _
                " AND ea.idEstudio = ee.idEstudio" & _
                " AND ea.idAmenaza = a.idAmenaza" & _
                " AND ea.tieneControl = 1" & _
                " GROUP BY ee.idEstudioEscenario, ee.idEstudio, e.idEscenario"

        Dim ArrParameters() As CmdParameter = New CmdParameter(0) _
        {New CmdParameter("@idEstudioEscenario", idEstudioEscenario)}

        ' Runs on the locator's database, not on a caller's db. A value written through a db
        ' argument becomes visible here only once that write can be seen by this separate
        ' IDataBase.
        ObjDb.ExecuteQuery(ObjDataset, strQuery, CommandType.Text, ArrParameters)

        ' Only idEstudioEscenario, idEstudio, idEscenario and porcentajePE are filled. The
        ' residual percentage and the protection id are not computed here and stay DBNull in the
        ' merged row.
        ObjResultado.TblEstudioEscenario.Merge(ObjDataset.Tables(0))
        Return ObjResultado
    End Function
#End Region

#Region "Historico"

    ''' <summary>
    ''' Returns the monitoring history of one scenario link. Each row is one round with its averaged
    ''' protection and residual risk, a protection id and a colour. The company and study arguments
    ''' must be the ones the link belongs to, because the inner query filters EstudioAmenaza on
    ''' both.
    ''' </summary>
    Function ConsultarHistoricoPorIdEstudioEscenario(ByVal idEmpresa As Int32, ByVal idEstudio As Integer, ByVal idEstudioEscenario As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo Implements IDaoEstudioEscenario.ConsultarHistoricoPorIdEstudioEscenario
        Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim StrQuery As String
        Dim ObjResultado As New DsHistoricoMonitoreo
        ' The outer query gives equal weight to each inner row when it averages. For example, two
        ' area and threat rows at 80.00 and 60.00 protection give a round value of 70.00. Their
        ' residuals, 20.00 and 40.00, give 30.00. A threat answered in more areas therefore counts
        ' more often.
        Dim ObjDataset As New DataSet

        ' Returns at most five monitoring rounds of the given type, newest first by
        ' fechaMonitoreo. The inner query yields one row per area, office, threat and round. Each
        ' row scores the self-assessment answers as SUM / (COUNT * 5.0) * 100, so 5 is treated as
        ' the top score for each answer, and residual risk is 100 minus that. Example: answers 3,
        ' 4 and 5 give 12 / 15 * 100 = 80.00 protection and 20.00 residual. The 5.0 keeps the
        ' division in decimals; an integer 5 would truncate 12 / 15 to 0.
        StrQuery = "SELECT TOP 5 EstudioEscenarioMonitoreo.idEstudioEscenarioMonitoreo," & _
                " PromedioEscenario.idEstudioEscenario," & _
                "  Monitoreo.idMonitoreo," & _
                " Cast(dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioEscenario.valorRI)," & _
                " AVG(PromedioEscenario.porcentajePE), 'VP') AS Int) AS idProteccionEmpresaMonitoreo," & _
                " Cast(AVG(PromedioEscenario.porcentajePE) AS Decimal(5,2)) AS proteccionExistenteMonitoreo," & _
                " Cast(AVG(porcentajeRR) AS Decimal(5,2)) AS riesgoResidualMonitoreo," & _
                " Monitoreo.fechaMonitoreo," & _
                " dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, AVG(PromedioEscenario.valorRI)," & _
                " AVG(PromedioEscenario.porcentajePE), 'CP') AS colorNivel" & _
                " FROM (SELECT GuiaAutoaseguramientoControl.idMonitoreo," & _
                " EstudioEscenario.idEstudioEscenario," & _
                " Cast(dbo.fn_RiesgoInherente (@idEmpresa, @idEstudio, Amenaza.idAmenaza," & _
                " EstudioEscenario.idEstudioEscenario, 0, 0, 'VI') AS Int) AS valorRI," & _
                " Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta)" & _
                " / (Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajePE," & _
                " Cast(100 - (SUM(GuiaAutoaseguramientoControl.valorRespuesta)" & _
                " / (Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajeRR" & _
                	" FROM EstudioAmenazaControl" & _
					" INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza" & _
					" INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl" & _
					" INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza" & _
                    " INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaControl.idEstudioEscenario" & _
					" INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario" & _
					" INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa" & _
					" INNER JOIN Control ON Control.idControl = AmenazaControl.idControl" & _
					" INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = EstudioAmenazaEscenario.idEstudioAmenazaEscenario" & _
					" AND Control.idControl = EstudioEscenarioAmenazaControl.idControl" & _
					" INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza" & _
					" AND Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza" & _
					" INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = GuiaAutoaseguramientoControl.idArea" & _
				 " WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND EstudioAmenaza.tieneControl = 1" & _
					" AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL" & _
                    " AND EstudioEscenario.idEstudioEscenario = IsNull(@idEstudioEscenario," & _
                    " EstudioEscenario.idEstudioEscenario)" & _
				" GROUP BY GuiaAutoaseguramientoControl.idEstudioArea," & _
                    " GuiaAutoaseguramientoControl.idArea," & _
					" Amenaza.idAmenaza," & _
					" EstudioAmenaza.idEstudioAmenaza," & _
					" GuiaAutoaseguramientoControl.idMonitoreo," & _
					" EstudioEscenario.idEstudioEscenario," & _
					" GuiaAutoaseguramientoControl.idEstudioOficina," & _
					" Escenario.idEscenario," & _
					" AreaOrganizacional.idArea) AS PromedioEscenario" & _
					" INNER JOIN Monitoreo ON Monitoreo.idMonitoreo = PromedioEscenario.idMonitoreo" & _
					" INNER JOIN EstudioEscenarioMonitoreo ON EstudioEscenarioMonitoreo.idMonitoreo = Monitoreo.idMonitoreo" & _
					" AND EstudioEscenarioMonitoreo.idEstudioEscenario = PromedioEscenario.idEstudioEscenario" & _
				" WHERE Monitoreo.tipoMonitoreo = @tipoMonitoreo" & _
                   " AND EstudioEscenarioMonitoreo.idEstudioEscenario = @idEstudioEscenario" & _
				" GROUP BY PromedioEscenario.idEstudioEscenario, Monitoreo.fechaMonitoreo," & _
					" Monitoreo.idMonitoreo," & _
					" EstudioEscenarioMonitoreo.idEstudioEscenarioMonitoreo," & _
					" EstudioEscenarioMonitoreo.idEstudioEscenario" & _
				" ORDER BY Monitoreo.fechaMonitoreo DESC"


        ' @idEmpresa and @idEstudio feed both the SQL functions and the filters. Changing one
        ' without the other mixes companies or studies in the averages.
        Dim ArrParameters() As CmdParameter = New CmdParameter(3) _
        {New CmdParameter("@idEmpresa", idEmpresa), _
        New CmdParameter("@idEstudio", idEstudio), _
        New CmdParameter("@idEstudioEscenario", idEstudioEscenario), _
         New CmdParameter("@tipoMonitoreo", tipoMonitoreo)}

        ' fn_ProteccionMonitoreo is called twice with the same averaged inherent risk and
        ' protection, differing only in the final code. The result of the first call is cast to
        ' Int as idProteccionEmpresaMonitoreo, and the second is returned as colorNivel. Both
        ' values must come from the same inputs for the colour to match the id.
        ObjDb.ExecuteQuery(ObjDataset, StrQuery, CommandType.Text, ArrParameters)

        ' The columns are merged into TblHistoricoMonitoreo of DsHistoricoMonitoreo, not into
        ' TblEstudioEscenario. The aliases in the SELECT must keep matching that table's column
        ' names.
        ObjResultado.TblHistoricoMonitoreo.Merge(ObjDataset.Tables(0))
        Return ObjResultado
    End Function

#End Region

#Region "EstudioEscenarioMonitoreo"

    ''' <summary>
    ''' Runs on the caller's connection. An empty table means this scenario has no saved percentages
    ''' for the round.
    ''' </summary>
    Public Function ConsultarEscenarioEnEstudioEscenarioMonitoreo(ByVal idEstudioEscenario As Integer, ByVal idMonitoreo As Integer, ByVal db As IDataBase) As DsEstudioEscenario Implements IDaoEstudioEscenario.ConsultarEscenarioEnEstudioEscenarioMonitoreo
        ' Every step runs on the db argument, so this lookup can share a connection with the
        ' insert or update that follows it.
        Dim StrQuery As String
        Dim ObjResultado As New DsEstudioEscenario
        Dim ObjDataset As New DataSet

        ' Both InsertarDatosDePeYRrPorMonitoreo and ActualizarDatosDePeYRrPorMonitoreo key rows on
        ' this same idEstudioEscenario and idMonitoreo pair. This query is the way to tell whether
        ' a row for the pair already exists.
        StrQuery = "SELECT * FROM EstudioEscenarioMonitoreo WHERE " & _
            " idEstudioEscenario = @idEstudioEscenario" & _
            " AND idMonitoreo = @idMonitoreo"

        Dim ArrParameters() As CmdParameter = New CmdParameter(1) _
         {New CmdParameter("@idEstudioEscenario", idEstudioEscenario), _
          New CmdParameter("@idMonitoreo", idMonitoreo)}

        db.ExecuteQuery(ObjDataset, StrQuery, CommandType.Text, ArrParameters)

        ' SELECT * columns are merged by name into TblEstudioEscenario. Shared names such as
        ' idProteccionEmpresaMonitoreo, proteccionExistenteMonitoreo, riesgoResidualMonitoreo and
        ' idMonitoreo land in the typed columns.
        ObjResultado.TblEstudioEscenario.Merge(ObjDataset.Tables(0))
        Return ObjResultado
    End Function

    ''' <summary>
    ''' Updates only the row for this scenario and monitoring round. If no such row exists, nothing
    ''' is changed and no error is raised.
    ''' </summary>
    Public Function ActualizarDatosDePeYRrPorMonitoreo(ByVal datosEscenario As DsEstudioEscenario.TblEstudioEscenarioRow, ByVal db As IDataBase) Implements IDaoEstudioEscenario.ActualizarDatosDePeYRrPorMonitoreo
        Dim StrQuery As String

        ' Setting idMonitoreo to @idMonitoreo writes back the value the WHERE clause already
        ' matched, so the round of an existing row never changes through this update.
        StrQuery = "UPDATE EstudioEscenarioMonitoreo SET idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo, " & _
                        "proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, " & _
                        "riesgoResidualMonitoreo = @riesgoResidualMonitoreo, " & _
                        "idMonitoreo = @idMonitoreo" & _
                        " WHERE idEstudioEscenario = @idEstudioEscenario" & _
                        " AND idMonitoreo = @idMonitoreo"

        ' The values come from the Monitoreo-named typed fields, unlike
        ' ActualizarPerfilRiesgoMonitoreoPorEscenario, which reads idProteccionEmpresa,
        ' porcentajePE and porcentajeRR. A row from ConsultarHistoricoPorIdEstudioEscenario has
        ' these names, but its typed table is a different one, so the values must be copied into a
        ' TblEstudioEscenarioRow first.
        Dim ArrParameters() As CmdParameter = New CmdParameter(4) _
            {New CmdParameter("@idEstudioEscenario", datosEscenario.idEstudioEscenario), _
              New CmdParameter("@idProteccionEmpresaMonitoreo", datosEscenario.idProteccionEmpresaMonitoreo), _
             New CmdParameter("@proteccionExistenteMonitoreo", datosEscenario.proteccionExistenteMonitoreo), _
             New CmdParameter("@riesgoResidualMonitoreo", datosEscenario.riesgoResidualMonitoreo), _
             New CmdParameter("@idMonitoreo", datosEscenario.idMonitoreo)}

        db.ExecuteCommand(StrQuery, CommandType.Text, ArrParameters)

        ' Returns the row passed in. Nothing is read back from the database, so the returned row
        ' reflects only what the caller supplied.
        Return datosEscenario

    End Function

    Function InsertarDatosDePeYRrPorMonitoreo(ByVal datosEscenario As DsEstudioEscenario.TblEstudioEscenarioRow, ByVal db As IDataBase) Implements IDaoEstudioEscenario.InsertarDatosDePeYRrPorMonitoreo
        Dim intId As Integer
        Dim strQuery As String

        ' The INSERT and SELECT SCOPE_IDENTITY run as one batch, so the scalar below is the key of
        ' this new EstudioEscenarioMonitoreo row.
        strQuery = "INSERT INTO EstudioEscenarioMonitoreo (" & _
                        "	idEstudioEscenario, idProteccionEmpresaMonitoreo,	proteccionExistenteMonitoreo, riesgoResidualMonitoreo," & _
                    " idMonitoreo) VALUES(" & _
                        "	@idEstudioEscenario, @idProteccionEmpresaMonitoreo," & _
                    "	@proteccionExistenteMonitoreo, @riesgoResidualMonitoreo," & _
                    "	@idMonitoreo); " & _
                    "SELECT SCOPE_IDENTITY(); "

        Dim ArrParameters() As CmdParameter = New CmdParameter(4) _
            {New CmdParameter("@idEstudioEscenario", datosEscenario.idEstudioEscenario), _
              New CmdParameter("@idProteccionEmpresaMonitoreo", datosEscenario.idProteccionEmpresaMonitoreo), _
             New CmdParameter("@proteccionExistenteMonitoreo", datosEscenario.proteccionExistenteMonitoreo), _
             New CmdParameter("@riesgoResidualMonitoreo", datosEscenario.riesgoResidualMonitoreo), _
             New CmdParameter("@idMonitoreo", datosEscenario.idMonitoreo)}

        ' The new key is returned but not written into datosEscenario, unlike
        ' InsertarEstudioEscenario. A caller that needs the key must use the return value.
        intId = db.ExecuteScalar(strQuery, CommandType.Text, ArrParameters)

        Return intId
    End Function

#End Region

#Region "Auditoria y Monitoreo"

    ''' <summary>
    ''' Lists the study's scenarios that have an area with an office in the current monitoring. The
    ''' description is rewritten as id, dash, text, so scenario 12 with text Fraude becomes '12 -
    ''' Fraude'. The typed column descripcionEscenario therefore holds the combined label, not the
    ''' raw text.
    ''' </summary>
    Function ConsultarEscenariosAsociadosAreasDeMonitoreoActual(ByVal idEstudio As Integer) As DsEstudioEscenario Implements IDaoEstudioEscenario.ConsultarEscenariosAsociadosAreasDeMonitoreoActual
        Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim StrQuery As String
        Dim ObjResultado As New DsEstudioEscenario
        Dim ObjDataset As New DataSet

        ' DISTINCT collapses the many area and office rows per scenario into one. A scenario
        ' appears only if one of its areas has an office whose idMonitoreoActual equals a study's
        ' idMonitoreoActual.
        StrQuery = "SELECT DISTINCT e.idEscenario, (CONVERT(VARCHAR,e.idEscenario)+ ' - ' + e.descripcionEscenario)" & _
                    " as descripcionEscenario, ee.idEstudioEscenario, ee.idEstudio" & _
                    " FROM Escenario e,EstudioEscenario ee, EscenarioArea ea," & _
                    " EstudioOficina eo, Estudio es" & _
                    " WHERE ee.idEstudio = @idEstudio" & _
                    " AND ee.idEscenario=e.idEscenario" & _
                    " AND ee.idEstudioEscenario = ea.idEstudioEscenario" & _
                    " AND ea.idEstudioArea = eo.idEstudioArea" & _
                    " AND eo.idMonitoreoActual = es.idMonitoreoActual" & _
                    " ORDER BY e.idEscenario"

        Dim ArrParameters() As CmdParameter = New CmdParameter(0) _
        {New CmdParameter("@idEstudio", idEstudio)}

        ' Runs on the locator's database. An empty table means no scenario of the study reaches an
        ' office in the current monitoring.
        ObjDb.ExecuteQuery(ObjDataset, StrQuery, CommandType.Text, ArrParameters)

        ObjResultado.TblEstudioEscenario.Merge(ObjDataset.Tables(0))
        Return ObjResultado
    End Function

    ''' <summary>
    ''' Gives one row per link that has, for the current monitoring, a threat with controls and a
    ''' recorded protection. It returns the scenario's stored profile, not a recomputed one.
    ''' ee.proteccionExistenteMonitoreo and ee.riesgoResidualMonitoreo can still be NULL, because
    ''' the NOT NULL test applies to the threat's column, not the scenario's.
    ''' </summary>
    Function ConsultarDatosDeEscenariosDeMonitoreoActual(ByVal idEstudio As Integer) As DsEstudioEscenario Implements IDaoEstudioEscenario.ConsultarDatosDeEscenariosDeMonitoreoActual
        Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim StrQuery As String
        Dim ObjResultado As New DsEstudioEscenario
        Dim ObjDataset As New DataSet

        ' Lists only scenarios reached through threats with tieneControl = 1 and a non-null
        ' proteccionExistenteMonitoreo. ISNULL reports 0 when no protection level has been
        ' assigned yet.
        StrQuery = "SELECT DISTINCT ee.idEstudioEscenario, " & _
                    "(CONVERT(VARCHAR, e.idEscenario) + ' - ' + e.descripcionEscenario) as" & _
                    " descripcionEscenario, ISNULL(ee.idProteccionEmpresaMonitoreo, 0) as" & _
                    " idProteccionEmpresaMonitoreo, ee.proteccionExistenteMonitoreo," & _
                    " ee.riesgoResidualMonitoreo" & _
                    " FROM Escenario e,EstudioEscenario ee, EscenarioArea ea," & _
                    " EstudioOficina eo, Estudio es, EstudioAmenazaArea eaa," & _
                    " EstudioAmenaza eam, EstudioAmenazaEscenario eae" & _
                    " WHERE ee.idEstudio = @idEstudio" & _
                    " AND ee.idEscenario=e.idEscenario" & _
                    " AND ee.idEstudioEscenario = ea.idEstudioEscenario" & _
                    " AND ea.idEstudioArea = eo.idEstudioArea" & _
                    " AND eo.idMonitoreoActual = es.idMonitoreoActual" & _
                    " AND eo.idEstudioArea = eaa.idEstudioArea" & _
                    " AND eaa.idEstudioAmenaza = eam.idEstudioAmenaza" & _
                    " AND eam.tieneControl = 1" & _
                    " AND eam.idEstudioAmenaza = eae.idEstudioAmenaza" & _
                    " AND eae.idEstudioEscenario = ee.idEstudioEscenario" & _
                    " AND eam.proteccionExistenteMonitoreo IS NOT NULL"


        Dim ArrParameters() As CmdParameter = New CmdParameter(0) _
        {New CmdParameter("@idEstudio", idEstudio)}

        ' DISTINCT runs over all five selected columns. Rows repeated by the area, office and
        ' threat joins collapse only because those columns come from ee and e alone.
        ObjDb.ExecuteQuery(ObjDataset, StrQuery, CommandType.Text, ArrParameters)

        ObjResultado.TblEstudioEscenario.Merge(ObjDataset.Tables(0))
        Return ObjResultado
    End Function

    ''' <summary>
    ''' Report form of the current-monitoring profile. ISNULL turns a missing percentage into 0, so
    ''' a scenario with a protection level but no stored residual reports porcentajeRR 0. The
    ''' aliases porcentajePE and porcentajeRR reuse typed columns that the monitoring update method
    ''' reads.
    ''' </summary>
    Function ReporteProteccionExistenteRiesgoResidualEscenariosDeMonitoreoActual(ByVal idEstudio As Integer) As DsEstudioEscenario Implements IDaoEstudioEscenario.ReporteProteccionExistenteRiesgoResidualEscenariosDeMonitoreoActual
        Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim StrQuery As String
        Dim ObjResultado As New DsEstudioEscenario
        Dim ObjDataset As New DataSet

        ' The inner join on ee.idProteccionEmpresaMonitoreo drops scenarios with no assigned
        ' protection level. The description texts and colorNivel come from that level.
        StrQuery = "SELECT DISTINCT ee.idEstudioEscenario, " & _
                    "(CONVERT(VARCHAR, e.idEscenario) + ' - ' + e.descripcionEscenario) as" & _
                    " descripcionEscenario, ISNULL(ee.idProteccionEmpresaMonitoreo, 0) as" & _
                    " idProteccionEmpresaMonitoreo, ISNULL(ee.proteccionExistenteMonitoreo,0)" & _
                    " as porcentajePE, dpe.texto as proteccionExistente," & _
                    " ISNULL(ee.riesgoResidualMonitoreo,0) as porcentajeRR, drr.texto as" & _
                    " riesgoResidual, n.colorNivel" & _
                    " FROM Escenario e,EstudioEscenario ee, EscenarioArea ea," & _
                    " EstudioOficina eo, Estudio es, EstudioAmenazaArea eaa," & _
                    " EstudioAmenaza eam, EstudioAmenazaEscenario eae," & _
                    " ProtExistenteRiesgoResidualEmpresa pe, DescripcionModificada dpe," & _
                    " DescripcionModificada drr, ProtExistenteRiesgoResidual p," & _
                    " NivelRiesgo n" & _
                    " WHERE ee.idEstudio = @idEstudio" & _
                    " AND ee.idEscenario=e.idEscenario" & _
                    " AND ee.idEstudioEscenario = ea.idEstudioEscenario" & _
                    " AND ea.idEstudioArea = eo.idEstudioArea" & _
                    " AND eo.idMonitoreoActual = es.idMonitoreoActual" & _
                    " AND eo.idEstudioArea = eaa.idEstudioArea" & _
                    " AND eaa.idEstudioAmenaza = eam.idEstudioAmenaza" & _
                    " AND eam.tieneControl = 1" & _
                    " AND eam.idEstudioAmenaza = eae.idEstudioAmenaza" & _
                    " AND eae.idEstudioEscenario = ee.idEstudioEscenario" & _
                    " AND ee.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa" & _
                    " AND pe.idDescripcionPe = dpe.idDescripcion" & _
                    " AND pe.idDescripcionRR = drr.idDescripcion" & _
                    " AND pe.idProteccion = p.idProteccion" & _
                    " AND p.idNivel = n.idNivel"

        Dim ArrParameters() As CmdParameter = New CmdParameter(0) _
        {New CmdParameter("@idEstudio", idEstudio)}

        ' The extra joins to ProtExistenteRiesgoResidualEmpresa, the two descriptions,
        ' ProtExistenteRiesgoResidual and NivelRiesgo are all inner joins. A scenario appears only
        ' if each of those rows exists for its protection id.
        ObjDb.ExecuteQuery(ObjDataset, StrQuery, CommandType.Text, ArrParameters)

        ObjResultado.TblEstudioEscenario.Merge(ObjDataset.Tables(0))
        Return ObjResultado
    End Function


    ''' <summary>
    ''' Reassigns the user of one scenario-study link. An unknown id updates nothing.
    ''' </summary>
    Sub ActualizarUsuarioPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer, ByVal idUsuario As Integer, ByVal db As IDataBase) Implements IDaoEstudioEscenario.ActualizarUsuarioPorIdEstudioEscenario
        Dim StrQuery As String


        ' Only idUsuario changes. Other columns, including the stored opinion and percentages, are
        ' left as they are.
        StrQuery = "UPDATE EstudioEscenario SET idUsuario = @idUsuario WHERE idEstudioEscenario = @idEstudioEscenario"

        ' Two slots for two placeholders. The update runs on the db argument, so it joins the
        ' caller's unit of work like the other db-taking writes.
        Dim ArrParameters() As CmdParameter = New CmdParameter(1) _
        {New CmdParameter("@idEstudioEscenario", idEstudioEscenario), New CmdParameter("@idUsuario", idUsuario)}

        db.ExecuteCommand(StrQuery, CommandType.Text, ArrParameters)

    End Sub

    ''' <summary>
    ''' Like ConsultarEscenariosPorIdEstudio, this lists linked scenarios with the opinion defaulted
    ''' to a space. It keeps only scenarios with at least one selected threat in the same study, and
    ''' it adds nombreEscenario built with Str, where the other monitoring lists use CONVERT.
    ''' </summary>
    Function ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As DsEstudioEscenario Implements IDaoEstudioEscenario.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante
        Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim StrQuery As String
        Dim ObjResultado As New DsEstudioEscenario
        Dim ObjDataset As New DataSet

        ' LTrim(Str(...)) strips the right-justified padding Str adds. Example: 7 becomes '
        ' 7', then '7'. DISTINCT collapses the one-row-per-threat join, and only scenarios with at
        ' least one threat with seleccion = 1 in the same study are listed.
        StrQuery = "SELECT DISTINCT e.idEscenario, e.descripcionEscenario, ee.idEstudioEscenario," & _
                    " ISNULL(ee.opinionDisenador, ' ') AS opiniondisenador," & _
                    " LTrim(Str(e.idEscenario)) + ' - ' + e.descripcionEscenario AS nombreEscenario" & _
                    " FROM Escenario e,EstudioEscenario ee, EstudioAmenazaEscenario eae," & _
                    " EstudioAmenaza ea" & _
                    " WHERE(ee.idEstudio = @idEstudio)" & _
                    " AND ee.idEscenario=e.idEscenario" & _
                    " AND ee.idEstudioEscenario = eae.idEstudioEscenario" & _
                    " AND eae.idEstudioAmenaza = ea.idEstudioAmenaza" & _
                    " AND ea.seleccion=1 AND ea.idEstudio= ee.idEstudio ORDER BY e.idEscenario "

        Dim ArrParameters() As CmdParameter = New CmdParameter(0) _
        {New CmdParameter("@idEstudio", idEstudio)}

        ' Each scenario appears once, because DISTINCT runs over columns taken only from e and ee.
        ' The result is sorted by scenario id.
        ObjDb.ExecuteQuery(ObjDataset, StrQuery, CommandType.Text, ArrParameters)

        ObjResultado.TblEstudioEscenario.Merge(ObjDataset.Tables(0))
        Return ObjResultado
    End Function

#End Region

#Region "Cumplimiento de controles"

    ''' <summary>
    ''' Audit counterpart of ConsultarDatosDeEscenariosDeMonitoreoActual. Offices come from
    ''' EstudioOficinaAuditoria joined to PlanAuditoria, rather than from matching
    ''' idMonitoreoActual. A scenario qualifies when its threat with controls has a non-null
    ''' proteccionExistenteAuditoria.
    ''' </summary>
    Function ConsultarDatosDeEscenariosDeAuditoriaCumplControlesActual(ByVal idEstudio As Integer) As DsEstudioEscenario Implements IDaoEstudioEscenario.ConsultarDatosDeEscenariosDeAuditoriaCumplControlesActual
        Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim StrQuery As String
        Dim ObjResultado As New DsEstudioEscenario
        Dim ObjDataset As New DataSet

        ' The audit columns are aliased to the monitoring column names, so the same typed
        ' TblEstudioEscenario columns carry audit values after the merge.
        StrQuery = "SELECT DISTINCT ee.idEstudioEscenario, " & _
                   "(CONVERT(VARCHAR, e.idEscenario) + ' - ' + e.descripcionEscenario) as" & _
                   " descripcionEscenario, ISNULL(ee.idProteccionEmpresaAuditoria, 0) as" & _
                   " idProteccionEmpresaMonitoreo, ee.proteccionExistenteAuditoria as proteccionExistenteMonitoreo, ee.riesgoResidualAuditoria as riesgoResidualMonitoreo" & _
                   " FROM Escenario e,EstudioEscenario ee, EscenarioArea ea," & _
                   " EstudioOficinaAuditoria eo, PlanAuditoria p, EstudioAmenazaArea eaa," & _
                   " EstudioAmenaza eam, EstudioAmenazaEscenario eae" & _
                   " WHERE ee.idEstudio = @idEstudio" & _
                   " AND ee.idEscenario = e.idEscenario" & _
                   " AND ee.idEstudioEscenario = ea.idEstudioEscenario" & _
                   " AND ea.idEstudioArea = eo.idEstudioArea" & _
                   " AND eo.idPlanAuditoria = p.idPlanAuditoria" & _
                   " AND eo.idEstudioArea = eaa.idEstudioArea" & _
                   " AND eaa.idEstudioAmenaza = eam.idEstudioAmenaza" & _
                   " AND eam.tieneControl = 1" & _
                   " AND eam.idEstudioAmenaza = eae.idEstudioAmenaza" & _
                   " AND eae.idEstudioEscenario = ee.idEstudioEscenario" & _
                   " AND eam.proteccionExistenteAuditoria IS NOT NULL"


        Dim ArrParameters() As CmdParameter = New CmdParameter(0) _
        {New CmdParameter("@idEstudio", idEstudio)}

        ' Because the audit values are merged under the monitoring names, code that reads
        ' idProteccionEmpresaMonitoreo, proteccionExistenteMonitoreo or riesgoResidualMonitoreo
        ' from the result gets audit figures. The caller must keep track of which method filled
        ' the table.
        ObjDb.ExecuteQuery(ObjDataset, StrQuery, CommandType.Text, ArrParameters)

        ObjResultado.TblEstudioEscenario.Merge(ObjDataset.Tables(0))
        Return ObjResultado
    End Function

    ''' <summary>
    ''' The returned porcentajePE is the value that
    ''' ActualizarPerfilRiesgoAuditoriaCumplControlesPorEscenario later reads. Before that call, the
    ''' caller must add idProteccionEmpresa and porcentajeRR to the row, because this query selects
    ''' neither.
    ''' </summary>
    Function ConsultarPorcentajesProteccionExistenteAndRiesgoResidualAuditoriaCumplControlesPorEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioEscenario Implements IDaoEstudioEscenario.ConsultarPorcentajesProteccionExistenteAndRiesgoResidualAuditoriaCumplControlesPorEscenario
        Dim ObjDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim ObjResultado As New DsEstudioEscenario
        Dim ObjDataset As New DataSet
        Dim strQuery As String


        ' Same shape as the monitoring average, but over proteccionExistenteAuditoria. Example: 60
        ' and 75 give 67.50. No qualifying threat means an empty table.
        strQuery = "SELECT ee.idEstudioEscenario, ee.idEstudio, e.idEscenario, " & _
                "ROUND(AVG(ea.proteccionExistenteAuditoria),2) AS porcentajePE" & _
                " FROM EstudioAmenazaEscenario eae,Escenario e, EstudioEscenario ee, EstudioAmenaza ea," & _
                " ProtExistenteRiesgoResidualEmpresa pee, ProtExistenteRiesgoResidual pe, RiesgoInherente ri, Amenaza a" & _
                " WHERE ee.idEstudioEscenario = @idEstudioEscenario" & _
                " AND ea.idProteccionEmpresaAuditoria = pee.idProteccionEmpresa" & _
                " AND pee.idProteccion = pe.idProteccion AND ea.idRiesgoInherente = ri.idRiesgo AND eae.idEstudioEscenario = ee.idEstudioEscenario" & _
                " AND eae.idEstudioAmenaza = ea.idEstudioAmenaza AND ee.idEscenario = e.idEscenario" & _
                " AND ea.idEstudio = ee.idEstudio" & _
                " AND ea.idAmenaza = a.idAmenaza" & _
                " AND ea.tieneControl = 1" & _
                " GROUP BY ee.idEstudioEscenario, ee.idEstudio, e.idEscenario"

        Dim ArrParameters() As CmdParameter = New CmdParameter(0) _
        {New CmdParameter("@idEstudioEscenario", idEstudioEscenario)}

        ObjDb.ExecuteQuery(ObjDataset, strQuery, CommandType.Text, ArrParameters)

        ' A scenario with no threat that has controls and an audit protection id yields an empty
        ' table, not a row with a zero average. Code that reads TblEstudioEscenario(0) must check
        ' the count first.
        ObjResultado.TblEstudioEscenario.Merge(ObjDataset.Tables(0))
        Return ObjResultado

    End Function
    ''' <summary>
    ''' Same mapping as the monitoring update: idProteccionEmpresa, porcentajePE and porcentajeRR go
    ''' to the Auditoria columns of EstudioEscenario.
    ''' </summary>
    Public Sub ActualizarPerfilRiesgoAuditoriaCumplControlesPorEscenario(ByVal datosEscenario As DsEstudioEscenario.TblEstudioEscenarioRow, ByVal db As IDataBase) Implements IDaoEstudioEscenario.ActualizarPerfilRiesgoAuditoriaCumplControlesPorEscenario
        Dim StrQuery As String

        StrQuery = "UPDATE EstudioEscenario SET idProteccionEmpresaAuditoria = @idProteccionEmpresaAuditoria, " & _
                         "proteccionExistenteAuditoria = @proteccionExistenteAuditoria, " & _
                         "riesgoResidualAuditoria = @riesgoResidualAuditoria" & _
                         " WHERE idEstudioEscenario = @idEstudioEscenario"

        ' Four slots for four placeholders. The row must have idEstudioEscenario,
        ' idProteccionEmpresa, porcentajePE and porcentajeRR set, or the typed getters throw.
        Dim ArrParameters() As CmdParameter = New CmdParameter(3) _
             {New CmdParameter("@idEstudioEscenario", datosEscenario.idEstudioEscenario), _
               New CmdParameter("@idProteccionEmpresaAuditoria", datosEscenario.idProteccionEmpresa), _
              New CmdParameter("@proteccionExistenteAuditoria", datosEscenario.porcentajePE), _
              New CmdParameter("@riesgoResidualAuditoria", datosEscenario.porcentajeRR)}

        db.ExecuteCommand(StrQuery, CommandType.Text, ArrParameters)
    End Sub

    ''' <summary>
    ''' Runs on the caller's connection. An empty table means the scenario has no saved percentages
    ''' for this audit plan.
    ''' </summary>
    Public Function ConsultarEscenarioEnEstudioEscenarioAuditoria(ByVal idEstudioEscenario As Integer, ByVal idPlanAuditoria As Integer, ByVal db As IDataBase) As DsEstudioEscenario Implements IDaoEstudioEscenario.ConsultarEscenarioEnEstudioEscenarioAuditoria
        ' Shares the db argument with the audit insert and update below. Those two methods key on
        ' the same idEstudioEscenario and idPlanAuditoria pair that this query filters.
        Dim StrQuery As String
        Dim ObjResultado As New DsEstudioEscenario
        Dim ObjDataset As New DataSet

        StrQuery = "SELECT * FROM EstudioEscenarioAuditoria WHERE " & _
            " idEstudioEscenario = @idEstudioEscenario" & _
            " AND idPlanAuditoria = @idPlanAuditoria"

        Dim ArrParameters() As CmdParameter = New CmdParameter(1) _
         {New CmdParameter("@idEstudioEscenario", idEstudioEscenario), _
          New CmdParameter("@idPlanAuditoria", idPlanAuditoria)}

        db.ExecuteQuery(ObjDataset, StrQuery, CommandType.Text, ArrParameters)

        ' SELECT * columns are merged by name. Audit-named columns such as
        ' proteccionExistenteAuditoria land in TblEstudioEscenario only if the typed table has
        ' columns with those names.
        ObjResultado.TblEstudioEscenario.Merge(ObjDataset.Tables(0))
        Return ObjResultado
    End Function


    ''' <summary>
    ''' Reads the Monitoreo-named fields of the row, and idMonitoreo is stored as idPlanAuditoria.
    ''' The caller must put the audit plan id in idMonitoreo.
    ''' </summary>
    Public Sub InsertarDatosDePeYRrDeEscenarioParaHistoricoCumplControles(ByVal datosEscenario As DsEstudioEscenario.TblEstudioEscenarioRow, ByVal db As IDataBase) Implements IDaoEstudioEscenario.InsertarDatosDePeYRrDeEscenarioParaHistoricoCumplControles
        'Guarda el porcentaje de PE y RR para relacionarlo con el hallazgo de historico
        Dim strQuery As String

        strQuery = "INSERT INTO EstudioEscenarioAuditoria (" & _
                        "	idEstudioEscenario, idProteccionEmpresaAuditoria,	proteccionExistenteAuditoria, riesgoResidualAuditoria," & _
                    " idPlanAuditoria) VALUES(" & _
                        "	@idEstudioEscenario, @idProteccionEmpresaAuditoria," & _
                    "	@proteccionExistenteAuditoria, @riesgoResidualAuditoria," & _
                    "	@idPlanAuditoria); " & _
                    "SELECT SCOPE_IDENTITY(); "

        ' Five slots for five placeholders. The Monitoreo-named row fields and idMonitoreo must be
        ' set, so a row prepared for InsertarDatosDePeYRrPorMonitoreo has the shape this insert
        ' reads, with the plan id in idMonitoreo.
        Dim ArrParameters() As CmdParameter = New CmdParameter(4) _
            {New CmdParameter("@idEstudioEscenario", datosEscenario.idEstudioEscenario), _
              New CmdParameter("@idProteccionEmpresaAuditoria", datosEscenario.idProteccionEmpresaMonitoreo), _
             New CmdParameter("@proteccionExistenteAuditoria", datosEscenario.proteccionExistenteMonitoreo), _
             New CmdParameter("@riesgoResidualAuditoria", datosEscenario.riesgoResidualMonitoreo), _
             New CmdParameter("@idPlanAuditoria", datosEscenario.idMonitoreo)}

        ' The identity selected by the batch is discarded, so the new EstudioEscenarioAuditoria
        ' key is neither returned nor written into the row.
        db.ExecuteScalar(strQuery, CommandType.Text, ArrParameters)

    End Sub

    ''' <summary>
    ''' Matches on the scenario and audit plan pair. As with the insert, the plan id comes from the
    ''' row's idMonitoreo.
    ''' </summary>
    Public Sub ActualizarDatosDePeYRrDeEscenarioParaHistoricoCumplControles(ByVal datosEscenario As DsEstudioEscenario.TblEstudioEscenarioRow, ByVal db As IDataBase) Implements IDaoEstudioEscenario.ActualizarDatosDePeYRrDeEscenarioParaHistoricoCumplControles

        Dim StrQuery As String

        ' Matching on both columns updates only the saved copy for this plan. A pair with no row
        ' changes nothing and raises no error.
        StrQuery = "UPDATE EstudioEscenarioAuditoria SET idProteccionEmpresaAuditoria = @idProteccionEmpresaAuditoria, " & _
                        "proteccionExistenteAuditoria = @proteccionExistenteAuditoria, " & _
                        "riesgoResidualAuditoria = @riesgoResidualAuditoria" & _
                        " WHERE idEstudioEscenario = @idEstudioEscenario" & _
                        " AND idPlanAuditoria = @idPlanAuditoria"

        Dim ArrParameters() As CmdParameter = New CmdParameter(4) _
            {New CmdParameter("@idEstudioEscenario", datosEscenario.idEstudioEscenario), _
             New CmdParameter("@idProteccionEmpresaAuditoria", datosEscenario.idProteccionEmpresaMonitoreo), _
             New CmdParameter("@proteccionExistenteAuditoria", datosEscenario.proteccionExistenteMonitoreo), _
             New CmdParameter("@riesgoResidualAuditoria", datosEscenario.riesgoResidualMonitoreo), _
             New CmdParameter("@idPlanAuditoria", datosEscenario.idMonitoreo)}

        ' Runs on the db argument, so it can share a connection with
        ' ConsultarEscenarioEnEstudioEscenarioAuditoria run just before it.
        db.ExecuteCommand(StrQuery, CommandType.Text, ArrParameters)

    End Sub


    ''' <summary>
    ''' Lists every scenario saved for one audit plan, with its audit percentages under the
    ''' monitoring column names and two labels. Both labels start with the same valorProteccion but
    ''' take their text from different descriptions: dp from idDescripcionPE and dr from
    ''' idDescripcionRR.
    ''' </summary>
    Public Function ConsultarPorcentajeCumplimientoControlesPorEscenarios(ByVal idPlanAuditoria As Integer) As DsEstudioEscenario Implements IDaoEstudioEscenario.ConsultarPorcentajeCumplimientoControlesPorEscenarios
        Dim objDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim strQuery As String
        Dim objDataTable As New DsEstudioEscenario
        Dim objDataSet As New DataSet

        ' Both labels are prefixed with the same valorProteccion, joined by '-'. Example: value 3
        ' gives '3-' plus the text. Scenarios whose audit row has no matching protection level are
        ' dropped by the join.
        strQuery = "SELECT ee.idEstudioEscenario, e.idEscenario, e.descripcionEscenario, eea.proteccionExistenteAuditoria as" & _
            " proteccionExistenteMonitoreo, eea.riesgoResidualAuditoria as riesgoResidualMonitoreo," & _
            " (CONVERT(Varchar, p.valorProteccion) + '-' + CONVERT(varchar,dp.texto)) as" & _
            " proteccionExistente, (CONVERT(Varchar, p.valorProteccion) + '-' + CONVERT(varchar,dr.texto)) as" & _
            " riesgoResidual" & _
            " FROM Escenario e, EstudioEscenarioAuditoria eea, EstudioEscenario ee," & _
            " ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p," & _
            " DescripcionModificada dr, DescripcionModificada dp" & _
            " WHERE eea.idPlanAuditoria = @idPlanAuditoria" & _
            " AND eea.idProteccionEmpresaAuditoria = pe.idProteccionEmpresa" & _
            " AND pe.idProteccion = p.idProteccion" & _
            " AND pe.idDescripcionRR = dr.idDescripcion" & _
            " AND pe.idDescripcionPE = dp.idDescripcion" & _
            " AND eea.idEstudioEscenario = ee.idEstudioEscenario" & _
            " AND ee.idEscenario = e.idEscenario" & _
            " ORDER BY e.idEscenario"

        Dim ArrParameters() As CmdParameter = New CmdParameter(0) _
        {New CmdParameter("@idPlanAuditoria", idPlanAuditoria)}

        ' Rows come back ordered by scenario id. A scenario with several saved rows for the same
        ' plan would appear once per row, since there is no DISTINCT.
        objDb.ExecuteQuery(objDataSet, strQuery, CommandType.Text, ArrParameters)

        objDataTable.TblEstudioEscenario.Merge(objDataSet.Tables(0))
        Return objDataTable
    End Function
    ''' <summary>
    ''' Returns the findings tied to the scenario's audited threats, as id and description only. The
    ''' chain runs from the scenario's saved audit rows to the plan, then to the plan's audited
    ''' offices, their audited threats, and the findings on those threats.
    ''' </summary>
    Public Function ConsultarHallazgosCumplControlesPorEscenario(ByVal idEstudioEscenario As Integer) As DsHallazgoCumplimientoControl Implements IDaoEstudioEscenario.ConsultarHallazgosCumplControlesPorEscenario
        Dim objDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim strQuery As String
        Dim objDataTable As New DsHallazgoCumplimientoControl
        Dim objDataSet As New DataSet

        ' Collects findings from every audit plan for which the scenario has an
        ' EstudioEscenarioAuditoria row. Only threats linked to this scenario are included.
        strQuery = "SELECT h.idHallazgoCumplimientoControl, h.descripcionHallazgo" & _
            " FROM HallazgoCumplimientoControl h, EstudioOficinaAuditoria eoa," & _
            " EstudioAmenazaOficinaAuditoria eao, EstudioEscenarioAuditoria eea, EstudioAmenazaEscenario ea" & _
            " WHERE eea.idEstudioEscenario = @idEstudioEscenario" & _
            " AND eea.idPlanAuditoria = eoa.idPlanAuditoria" & _
            " AND eao.idEstudioOficinaAuditoria = eoa.idEstudioOficinaAuditoria" & _
            " AND h.idEstudioAmenazaAuditoria = eao.idEstudioAmenazaAuditoria" & _
            " AND ea.idEstudioAmenaza = eao.idEstudioAmenaza" & _
            " AND ea.idEstudioEscenario = eea.idEstudioEscenario"

        Dim ArrParameters() As CmdParameter = New CmdParameter(0) _
        {New CmdParameter("@idEstudioEscenario", idEstudioEscenario)}

        objDb.ExecuteQuery(objDataSet, strQuery, CommandType.Text, ArrParameters)

        ' Results go into TblHallazgoCumplimientoControl of a DsHallazgoCumplimientoControl. A
        ' scenario with no saved audit row, or no findings, returns an empty table.
        objDataTable.TblHallazgoCumplimientoControl.Merge(objDataSet.Tables(0))
        Return objDataTable
    End Function

#End Region

End Class
End Namespace
