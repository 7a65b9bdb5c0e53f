' Stores and reads the links between a risk category and a threat, which are RiesgoAmenaza rows.
' GuardarRiesgoAmenaza is the write entry point: it checks the key on the first row of
' TblRiesgoAmenaza and sends the row either to the insert or to the update. Writes and the delete
' run on the IDataBase supplied by the caller, while each query gets its own IDataBase from
' LocalizadorAccesoDatos and merges its first result table into a new DsRiesgoAmenaza. The query
' methods give different joined views of the links: by category, by study, by company, and the
' category links a study has not yet recorded. ContarRiesgoAmenazaEnRiesgoAmenazaEstudio reports
' how many RiesgoAmenazaEstudio rows point at a given link.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

Namespace ConfiguracionElementoSGR
	Public Class DaoRiesgoAmenaza
		Implements IDaoRiesgoAmenaza

		''' <summary>
		''' Only row 0 is looked at, and an empty table fails on that first access. A null or
		''' non-positive key means insert, so ids 0 and -1 both insert a new row, while id 7 updates
		''' row 7.
		''' </summary>
		Public Function GuardarRiesgoAmenaza(ByVal riesgoAmenaza As LogicaNegocio.DsRiesgoAmenaza, ByVal db As IDataBase) As Integer Implements IDaoRiesgoAmenaza.GuardarRiesgoAmenaza

			If Not riesgoAmenaza.TblRiesgoAmenaza(0).IsidRiesgoAmenazaNull Then
				If riesgoAmenaza.TblRiesgoAmenaza(0).idRiesgoAmenaza > 0 Then
					Return ActualizarRiesgoAmenaza(riesgoAmenaza, db)
				Else
					Return InsertarRiesgoAmenaza(riesgoAmenaza, db)
				End If
			Else
				Return InsertarRiesgoAmenaza(riesgoAmenaza, db)
			End If

		End Function

		Private Function InsertarRiesgoAmenaza(ByVal riesgoAmenaza As LogicaNegocio.DsRiesgoAmenaza, ByVal db As IDataBase) As Integer

			' Both statements are sent as one batch. SCOPE_IDENTITY returns the identity value
			' generated by this INSERT in the same scope. The vbTab pieces are only whitespace
			' inside the SQL.
			Dim sql As String = "INSERT INTO RiesgoAmenaza (" & _
											vbTab & "idCategoriaRiesgo," & _
											vbTab & "idAmenaza) " & _
									"VALUES(@idCategoriaRiesgo," & _
											vbTab & "@idAmenaza); " & _
										"SELECT SCOPE_IDENTITY(); "

			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idCategoriaRiesgo", riesgoAmenaza.TblRiesgoAmenaza(0).idCategoriaRiesgo), _
																New CmdParameter("@idAmenaza", riesgoAmenaza.TblRiesgoAmenaza(0).idAmenaza)}


			' SCOPE_IDENTITY returns a numeric value, and CInt turns it into Integer. The id is
			' written back into row 0 so the caller's dataset holds the new key after saving.
			Dim ID As Integer = CInt(db.ExecuteScalar(sql, CommandType.Text, params))
			riesgoAmenaza.TblRiesgoAmenaza(0).idRiesgoAmenaza = ID

			Return ID

		End Function

		Private Function ActualizarRiesgoAmenaza(ByVal riesgoAmenaza As LogicaNegocio.DsRiesgoAmenaza, ByVal db As IDataBase) As Integer
			' Only the category and the threat can change. The key returned at the end is the one
			' the caller supplied, even when no row matches it.
			Dim sql As String = "UPDATE RiesgoAmenaza " & _
								"SET idCategoriaRiesgo = @idCategoriaRiesgo, " & _
										"idAmenaza = @idAmenaza " & _
								"WHERE idRiesgoAmenaza = @idRiesgoAmenaza"

			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idRiesgoAmenaza", riesgoAmenaza.TblRiesgoAmenaza(0).idRiesgoAmenaza), _
																New CmdParameter("@idCategoriaRiesgo", riesgoAmenaza.TblRiesgoAmenaza(0).idCategoriaRiesgo), _
																New CmdParameter("@idAmenaza", riesgoAmenaza.TblRiesgoAmenaza(0).idAmenaza)}

			db.ExecuteCommand(sql, CommandType.Text, params)

			Return riesgoAmenaza.TblRiesgoAmenaza(0).idRiesgoAmenaza
		End Function


		Public Function ConsultarRiesgoAmenazaPoridRiesgoAmenaza(ByVal idRiesgoAmenaza As Int32) As LogicaNegocio.DsRiesgoAmenaza Implements IDaoRiesgoAmenaza.ConsultarRiesgoAmenazaPoridRiesgoAmenaza
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			' SELECT * returns the table's own columns, which Merge places by name.
			Dim sql As String = "SELECT * FROM RiesgoAmenaza WHERE idRiesgoAmenaza = @idRiesgoAmenaza "

			Dim ds As New DsRiesgoAmenaza
			Dim dsAux As New DataSet

			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idRiesgoAmenaza", idRiesgoAmenaza)}

			db.ExecuteQuery(dsAux, sql, CommandType.Text, params)

			ds.TblRiesgoAmenaza.Merge(dsAux.Tables(0))

			Return ds

		End Function

		Public Function ConsultarRiesgoAmenazaPoridCategoriaRiesgoAndidAmenaza(ByVal idCategoriaRiesgo As Int32, ByVal idAmenaza As Int32) As LogicaNegocio.DsRiesgoAmenaza Implements IDaoRiesgoAmenaza.ConsultarRiesgoAmenazaPoridCategoriaRiesgoAndidAmenaza
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			' Finds the link for one exact category and threat pair. An empty table means the pair
			' is not linked yet.
			Dim sql As String = "SELECT * FROM RiesgoAmenaza WHERE idCategoriaRiesgo = @idCategoriaRiesgo  " & _
																"AND idAmenaza = @idAmenaza "

			Dim ds As New DsRiesgoAmenaza

			Dim dsAux As New DataSet


			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo), _
																New CmdParameter("@idAmenaza", idAmenaza)}

			db.ExecuteQuery(dsAux, sql, CommandType.Text, params)

			ds.TblRiesgoAmenaza.Merge(dsAux.Tables(0))

			Return ds
		End Function

		''' <summary>
		''' Deletes the link by key without checking RiesgoAmenazaEstudio.
		''' ContarRiesgoAmenazaEnRiesgoAmenazaEstudio is the method that reports how many of those
		''' rows still refer to this id.
		''' </summary>
		Public Sub EliminarRiesgoAmenaza(ByVal id As Integer, ByVal db As AccesoDatos.IDataBase) Implements IDaoRiesgoAmenaza.EliminarRiesgoAmenaza

			Dim sql As String = "DELETE FROM RiesgoAmenaza WHERE idRiesgoAmenaza = @idRiesgoAmenaza"

			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idRiesgoAmenaza", id)}

			db.ExecuteCommand(sql, CommandType.Text, params)

		End Sub

		Public Function ContarRiesgoAmenazaEnRiesgoAmenazaEstudio(ByVal id As Integer) As Integer Implements IDaoRiesgoAmenaza.ContarRiesgoAmenazaEnRiesgoAmenazaEstudio
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			Dim sql As String = "SELECT COUNT(*) FROM RiesgoAmenazaEstudio WHERE idRiesgoAmenaza = @idRiesgoAmenaza"

			Dim parms() As CmdParameter = New CmdParameter() {New CmdParameter("@idRiesgoAmenaza", id)}

			' COUNT(*) always returns a number, so a link with no study rows gives 0 rather than
			' null.
			Return CInt(db.ExecuteScalar(sql, CommandType.Text, parms))
		End Function

		Public Function ConsultarRiesgoAmenazaPoridCategoriaRiesgo(ByVal idCategoriaRiesgo As Integer) As LogicaNegocio.DsRiesgoAmenaza Implements IDaoRiesgoAmenaza.ConsultarRiesgoAmenazaPoridCategoriaRiesgo
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			' Lists every threat linked to one category, with its description, for a category
			' given by id.
			Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, ra.idRiesgoAmenaza " & _
						"FROM Amenaza a,RiesgoAmenaza ra " & _
						"WHERE ra.idCategoriaRiesgo = @idCategoriaRiesgo " & _
						"AND ra.idAmenaza = a.idAmenaza"

			Dim ds As New DsRiesgoAmenaza
			Dim dsAux As New DataSet

			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)}

			db.ExecuteQuery(dsAux, sql, CommandType.Text, params)

			ds.TblRiesgoAmenaza.Merge(dsAux.Tables(0))

			Return ds
		End Function

		Public Function ConsultarRiesgoAmenazaPoridEstudio(ByVal idEstudio As Integer) As LogicaNegocio.DsRiesgoAmenaza Implements IDaoRiesgoAmenaza.ConsultarRiesgoAmenazaPoridEstudio
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			' Only categories marked as selected in the study (seleccionCategoria = 1) take part.
			' Each selected category contributes one row per linked threat, along with the
			' category's description.
			Dim sql As String = "SELECT ec.idCategoriaRiesgo,c.descripcionCategoria, a.idAmenaza, a.descripcionAmenaza, ra.idRiesgoAmenaza FROM Amenaza a,RiesgoAmenaza ra, CategoriaRiesgo c, EstudioCategoria ec" & _
									" WHERE(ec.idEstudio = @idEstudio) AND ec.idCategoriaRiesgo = ra.idCategoriaRiesgo AND ra.idCategoriaRiesgo = c.idCategoriaRiesgo" & _
									" AND ec.seleccionCategoria = 1 AND ra.idAmenaza = a.idAmenaza "

			Dim ds As New DsRiesgoAmenaza
			Dim dsAux As New DataSet

			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idEstudio", idEstudio)}

			db.ExecuteQuery(dsAux, sql, CommandType.Text, params)

			ds.TblRiesgoAmenaza.Merge(dsAux.Tables(0))

			Return ds
		End Function

		Public Function ConsultarRiesgoAmenazaPoridEmpresa(ByVal idEmpresa As Integer) As LogicaNegocio.DsRiesgoAmenaza Implements IDaoRiesgoAmenaza.ConsultarRiesgoAmenazaPoridEmpresa
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			' Lists every link of all the company's categories, together with threat details,
			' category details and the company name. The company is found through
			' CategoriaRiesgo.idEmpresa.
			Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, a.detalleAmenaza, ra.idRiesgoAmenaza, cr.descripcionCategoria, cr.detalleCategoria, cr.idCategoriaRiesgo, e.nombreEmpresa FROM Amenaza a,RiesgoAmenaza ra, CategoriaRiesgo cr, Empresa e WHERE cr.idEmpresa = @idEmpresa" & _
									" AND ra.idCategoriaRiesgo = cr.idCategoriaRiesgo AND ra.idAmenaza = a.idAmenaza" & _
									" AND e.idEmpresa = cr.idEmpresa "

			Dim ds As New DsRiesgoAmenaza
			Dim dsAux As New DataSet

			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idEmpresa", idEmpresa)}

			db.ExecuteQuery(dsAux, sql, CommandType.Text, params)

			ds.TblRiesgoAmenaza.Merge(dsAux.Tables(0))

			Return ds
		End Function

		''' <summary>
		''' Obtiene las amenazas de A por CR, que no se encuentran en CR Estudio
		''' </summary>
		Public Function ConsultarRiesgoAmenazaPoridCategoriaRiesgoYNoEstudio(ByVal idCategoriaRiesgo As Integer, ByVal idEstudio As Integer) As DsRiesgoAmenaza Implements IDaoRiesgoAmenaza.ConsultarRiesgoAmenazaPoridCategoriaRiesgoYNoEstudio
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			' The ec row must match both the category and the study. NOT EXISTS drops the links
			' already recorded in RiesgoAmenazaEstudio for that same study category, so only the
			' threats still to be added remain. The rows are ordered by threat id.
			Dim sql As String = "SELECT ra.idAmenaza, ra.idRiesgoAmenaza, ec.idEstudioCategoria, ra.idCategoriaRiesgo, a.idAmenaza ,a.descripcionAmenaza " & _
			"FROM  RiesgoAmenaza ra, Amenaza a, EstudioCategoria ec " & _
			"WHERE ec.idCategoriaRiesgo = @idCategoriaRiesgo " & _
								"AND ra.idAmenaza = a.idAmenaza " & _
								"AND ra.idCategoriaRiesgo = ec.idCategoriaRiesgo " & _
								"AND ec.idEstudio= @idEstudio " & _
								"AND NOT EXISTS( Select 1 FROM RiesgoAmenazaEstudio rae " & _
												"WHERE rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND rae.idEstudioCategoria = ec.idEstudioCategoria) " & _
								"ORDER BY ra.idAmenaza "

			Dim ds As New DsRiesgoAmenaza
			Dim dsAux As New DataSet

			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo), _
																New CmdParameter("@idEstudio", idEstudio)}

			db.ExecuteQuery(dsAux, sql, CommandType.Text, params)

			' When every linked threat is already recorded, or the category is not in the study,
			' the returned table is empty.
			ds.TblRiesgoAmenaza.Merge(dsAux.Tables(0))

			Return ds
		End Function

	End Class
End Namespace
