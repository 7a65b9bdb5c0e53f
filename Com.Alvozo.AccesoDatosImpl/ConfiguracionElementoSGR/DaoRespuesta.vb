' Reads and rewrites the description texts of a company's answers. Each query method gets its own
' IDataBase from LocalizadorAccesoDatos, runs a parameterized join into a plain DataSet, and
' merges that DataSet's first table into the TblRespuesta table of a new DsRespuesta. The two
' update methods use the IDataBase the caller passes in, so several writes can go through the same
' connection object. Each answer has two DescripcionModificada rows: one reached through
' idDescripcion holds the full text, and one reached through idDescripcionA holds the
' abbreviation.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
	Public Class DaoRespuesta
		Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRespuesta

		Public Function ConsultarRespuesta(ByVal idEmpresa As Int32) As DsRespuesta Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRespuesta.ConsultarRespuesta
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			' DescripcionModificada is joined twice: d supplies descripcion through idDescripcion,
			' and m supplies descripcionA through idDescripcionA. Because these are inner joins,
			' an answer missing either text row, or whose company has no Empresa row, is left out.
			' The aliases need to match TblRespuesta column names so that Merge can put the values
			' in the right columns.
			Dim sql As String = "SELECT re.idRespuestaEmpresa, d.texto as descripcion, r.valorRespuesta, m.texto as descripcionA, r.idRespuesta, re.idDescripcion, re.idDescripcionA FROM  " & _
							 "DescripcionModificada d, " & _
										"DescripcionModificada m, " & _
										"RespuestaEmpresa re, " & _
										"Respuesta r, " & _
										"Empresa e " & _
								"WHERE(re.idDescripcion = d.idDescripcion) " & _
									"AND re.idRespuesta = r.idRespuesta " & _
									"And re.idDescripcionA = m.idDescripcion " & _
									"AND re.idEmpresa = e.idEmpresa " & _
									"AND re.idEmpresa = @idEmpresa"

			Dim ds As New DsRespuesta
			Dim dsAux As New DataSet

			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idEmpresa", idEmpresa)}

			db.ExecuteQuery(dsAux, sql, CommandType.Text, params)

			' Merge matches columns by name. When no rows come back, the typed table stays empty.
			ds.TblRespuesta.Merge(dsAux.Tables(0))

			Return ds
		End Function

		''' <summary>
		''' Only the full-text DescripcionModificada row is changed; RespuestaEmpresa and the
		''' abbreviation row are left as they are. The same row object is returned.
		''' </summary>
		Public Function ActualizarRespuesta(ByVal fila As Com.Alvozo.LogicaNegocio.DsRespuesta.TblRespuestaRow, ByVal db As AccesoDatos.IDataBase) As Object Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRespuesta.ActualizarRespuesta
			Dim sql As String = "UPDATE DescripcionModificada SET texto = @texto WHERE idDescripcion = @idDescripcion"

			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idDescripcion", fila.idDescripcion), _
																New CmdParameter("@texto", fila.descripcion)}

			db.ExecuteCommand(sql, CommandType.Text, params)

			Return fila
		End Function

		''' <summary>
		''' Same as ActualizarRespuesta, but it writes fila.descripcionA into the row that
		''' idDescripcionA points to, so the full text is left alone.
		''' </summary>
		Public Function ActualizarRespuestaAbreviatura(ByVal fila As Com.Alvozo.LogicaNegocio.DsRespuesta.TblRespuestaRow, ByVal db As AccesoDatos.IDataBase) As Object Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRespuesta.ActualizarRespuestaAbreviatura
			Dim sql As String = "UPDATE DescripcionModificada SET texto = @textoA WHERE idDescripcion = @idDescripcionA"

			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idDescripcionA", fila.idDescripcionA), _
																New CmdParameter("@textoA", fila.descripcionA)}

			db.ExecuteCommand(sql, CommandType.Text, params)

			Return fila
		End Function

		Public Function ConsultarRespuestaPordescripcionAndidEmpresa(ByVal idEmpresa As Int32, ByVal descripcion As String) As DsRespuesta Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRespuesta.ConsultarRespuestaPordescripcionAndidEmpresa
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			' Matches answers of this company whose full text equals the given string exactly. The
			' dm.idEmpresa condition limits the match to description rows of the same company. An
			' empty result means no answer of that company uses the text. texto is not aliased, so
			' it does not fill the descripcion column.
			Dim sql As String = "SELECT re.idRespuestaEmpresa, dm.texto " & _
										"FROM RespuestaEmpresa re,DescripcionModificada dm, Respuesta r " & _
										"WHERE(re.idEmpresa = @idEmpresa) " & _
											"AND dm.idEmpresa = re.idEmpresa " & _
											"AND dm.idDescripcion = re.idDescripcion " & _
											"AND r.idRespuesta = re.idRespuesta " & _
											"AND dm.texto = @descripcion"

			Dim ds As New DsRespuesta
			Dim dsAux As New DataSet

			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idEmpresa", idEmpresa), _
																New CmdParameter("@descripcion", descripcion)}

			db.ExecuteQuery(dsAux, sql, CommandType.Text, params)

			ds.TblRespuesta.Merge(dsAux.Tables(0))

			Return ds
		End Function

		Public Function ConsultarRespuestaPorabreviaturaAndidEmpresa(ByVal idEmpresa As Int32, ByVal descripcionA As String) As DsRespuesta Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRespuesta.ConsultarRespuestaPorabreviaturaAndidEmpresa
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			' Mirror of the full-text lookup. The only difference is that the description row is
			' reached through idDescripcionA, so the string is compared with the abbreviation.
			Dim sql As String = "SELECT re.idRespuestaEmpresa, dm.texto " & _
										"FROM RespuestaEmpresa re,DescripcionModificada dm, Respuesta r " & _
										"WHERE(re.idEmpresa = @idEmpresa) " & _
											"AND dm.idEmpresa = re.idEmpresa " & _
											"AND dm.idDescripcion = re.idDescripcionA " & _
											"AND r.idRespuesta = re.idRespuesta " & _
											"AND dm.texto = @descripcionA"

			Dim ds As New DsRespuesta
			Dim dsAux As New DataSet

			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idEmpresa", idEmpresa), _
																New CmdParameter("@descripcionA", descripcionA)}

			db.ExecuteQuery(dsAux, sql, CommandType.Text, params)

			ds.TblRespuesta.Merge(dsAux.Tables(0))

			Return ds
		End Function

		Public Function ConsultarRespuestaPorIdRespuestaEmpresa(ByVal idRespuestaEmpresa As Int32) As DsRespuesta Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRespuesta.ConsultarRespuestaPorIdRespuestaEmpresa
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			' Looks up one answer by key and returns its company, full text and value. The
			' abbreviation is not selected, so descripcionA stays empty in the returned row.
			Dim sql As String = "SELECT  re.idRespuestaEmpresa, re.idEmpresa, dm.texto as descripcion,  r.idRespuesta, r.valorRespuesta " & _
								"FROM Respuesta r, RespuestaEmpresa re, DescripcionModificada dm " & _
								"WHERE(re.idRespuestaEmpresa = @idRespuestaEmpresa) " & _
								"AND  re.idDescripcion = dm.idDescripcion AND re.idRespuesta  = r.idRespuesta"

			Dim ds As New DsRespuesta
			Dim dsAux As New DataSet

			Dim params() As CmdParameter = New CmdParameter() {New CmdParameter("@idRespuestaEmpresa", idRespuestaEmpresa)}

			db.ExecuteQuery(dsAux, sql, CommandType.Text, params)

			ds.TblRespuesta.Merge(dsAux.Tables(0))

			Return ds
		End Function
	End Class
End Namespace
