' Stores risk models (ModRiesgo) and runs the lookups around them: by id, by name or code within a
' company, the categories attached to a model, and the full Modelo list. The queries merge the
' first result table into typed datasets. GuardarModeloRiesgo chooses between insert and update
' from the id in the first row and hands off to two private helpers. Both helpers use the caller's
' IDataBase and read only that first row.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
	Public Class DaoModeloRiesgo
		Implements IDaoModeloRiesgo


		''' <summary>
		''' Returns how many CategoriaRiesgo rows reference the model, so a nonzero count means
		''' categories are still attached. The scalar result is converted to Integer on return.
		''' </summary>
		Public Function ContarModeloRiesgoEnCategoriaRiesgo(ByVal idModeloRiesgo As Integer) As Integer Implements IDaoModeloRiesgo.ContarModeloRiesgoEnCategoriaRiesgo
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			Dim sql As String = "SELECT COUNT(*) FROM CategoriaRiesgo WHERE idModRiesgo = @idModeloRiesgo"

			Dim parameters(0) As CmdParameter
			parameters(0) = New CmdParameter("@idModeloRiesgo", idModeloRiesgo)

			Return db.ExecuteScalar(sql, CommandType.Text, parameters)
		End Function

		Public Sub EliminarModeloRiesgo(ByVal idModeloRiesgo As Integer, ByVal db As IDataBase) Implements IDaoModeloRiesgo.EliminarModeloRiesgo
			' Deletes only the model row; categories that refer to it are not touched here, and
			' ContarModeloRiesgoEnCategoriaRiesgo reports whether any remain.
			Dim sql As String = "DELETE FROM ModRiesgo WHERE idModRiesgo = @idModeloRiesgo"

			Dim parameters(0) As CmdParameter
			parameters(0) = New CmdParameter("@idModeloRiesgo", idModeloRiesgo)

			db.ExecuteCommand(sql, CommandType.Text, parameters)
		End Sub

		Public Function ConsultarModeloRiesgoPorIdModelo(ByVal IdModeloRiesgo As Integer) As DsModRiesgo Implements IDaoModeloRiesgo.ConsultarModeloRiesgoPorIdModelo

			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			Dim sql As String
			' Returns an empty table when no model has this id.
			sql = "SELECT mr.idModRiesgo , mr.idEmpresa, mr.nombreModalidad,mr.descripcionModalidad, mr.codigo " + _
				  "FROM ModRiesgo mr WHERE mr.idModRiesgo = @idModRiesgo"

			Dim ds As New DsModRiesgo
			Dim dsModR As New DataSet

			Dim parameters(0) As CmdParameter
			parameters(0) = New CmdParameter("@idModRiesgo", IdModeloRiesgo)

			db.ExecuteQuery(dsModR, sql, CommandType.Text, parameters)

			ds.TblModRiesgo.Merge(dsModR.Tables(0))

			Return ds

		End Function

		Public Function ConsultarModeloRiesgoPorNombreModalidadAndIdEmpresa(ByVal nombreModalidad As String, ByVal idEmpresa As Integer) As DsModRiesgo Implements IDaoModeloRiesgo.ConsultarModeloRiesgoPorNombreModalidadAndIdEmpresa

			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			Dim sql As String
			'se adicional el idEmpresa para Filtrar el Modelo de Riesgo por la empresa
			sql = "SELECT * FROM ModRiesgo WHERE nombreModalidad " + _
				  "= @nombreModalidad  AND idEmpresa = @idEmpresa "

			Dim ds As New DsModRiesgo
			Dim dsModR As New DataSet

			Dim parameters(1) As CmdParameter
			parameters(0) = New CmdParameter("@nombreModalidad", nombreModalidad)
			parameters(1) = New CmdParameter("@idEmpresa", idEmpresa)

			db.ExecuteQuery(dsModR, sql, CommandType.Text, parameters)

			ds.TblModRiesgo.Merge(dsModR.Tables(0))

			Return ds

		End Function

		Public Function ConsultarCategoriaPoridEmpresaAndCodigo(ByVal idEmpresa As Integer, ByVal codigo As String) As DsModRiesgo Implements IDaoModeloRiesgo.ConsultarCategoriaPoridEmpresaAndCodigo

			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			Dim sql As String
			'se adicional el idEmpresa para Filtrar el Modelo de Riesgo por la empresa
			sql = "SELECT * FROM ModRiesgo WHERE idEmpresa " + _
				  "= @idEmpresa  AND codigo = @codigo "

			Dim ds As New DsModRiesgo
			Dim dsCate As New DataSet

			Dim parameters(1) As CmdParameter
			parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
			parameters(1) = New CmdParameter("@codigo", codigo)

			db.ExecuteQuery(dsCate, sql, CommandType.Text, parameters)

			ds.TblModRiesgo.Merge(dsCate.Tables(0))

			Return ds

		End Function

		Public Function GuardarModeloRiesgo(ByVal modeloRiesgo As DsModRiesgo, ByVal db As IDataBase) As Integer Implements IDaoModeloRiesgo.GuardarModeloRiesgo
			' Only row 0 decides. A null or non-positive idModRiesgo means a new model, so 0 or -1
			' inserts while 7 updates the model with id 7. The table must hold at least one row,
			' since Item(0) is read first.
			If Not modeloRiesgo.TblModRiesgo.Item(0).IsidModRiesgoNull Then
				If modeloRiesgo.TblModRiesgo.Item(0).idModRiesgo > 0 Then
					Return ActualizarModeloRiesgo(modeloRiesgo, db)
				Else
					Return InsertarModeloRiesgo(modeloRiesgo, db)
				End If
			Else
				Return InsertarModeloRiesgo(modeloRiesgo, db)
			End If
		End Function

		Private Function InsertarModeloRiesgo(ByVal modeloRiesgo As DsModRiesgo, ByVal db As IDataBase) As Integer

			' SCOPE_IDENTITY in the same batch gives the key this insert created as
			' ExecuteScalar's result.
			Dim sql = "INSERT INTO ModRiesgo (	nombreModalidad,	descripcionModalidad,	codigo, idEmpresa) VALUES(	@nombreModalidad,	@descripcionModalidad,	@codigo, @idEmpresa); SELECT SCOPE_IDENTITY(); "
			Dim parameters(3) As CmdParameter

			parameters(0) = New CmdParameter("@idEmpresa", modeloRiesgo.TblModRiesgo.Item(0).idEmpresa)
			parameters(1) = New CmdParameter("@nombreModalidad", modeloRiesgo.TblModRiesgo.Item(0).nombreModalidad)
			parameters(2) = New CmdParameter("@descripcionModalidad", modeloRiesgo.TblModRiesgo.Item(0).descripcionModalidad)
			'---------**Consultar Codigo Modelo de Riesgo antes de guardar **------------
			If modeloRiesgo.TblModRiesgo.Item(0).codigo = "" Then
				' An empty code is sent as NULL rather than as an empty string.
				parameters(3) = New CmdParameter("@codigo", DBNull.Value)
			Else
				parameters(3) = New CmdParameter("@codigo", modeloRiesgo.TblModRiesgo.Item(0).codigo)
			End If
			'--------**Fin**------------

			Dim idModRiesgo As Integer = db.ExecuteScalar(sql, CommandType.Text, parameters)

			' The new key is written back into row 0, so the caller's dataset holds the saved
			' identity and a later GuardarModeloRiesgo with it updates instead of inserting again.
			modeloRiesgo.TblModRiesgo.Item(0).idModRiesgo = idModRiesgo

			Return idModRiesgo
		End Function

		Private Function ActualizarModeloRiesgo(ByVal modeloRiesgo As DsModRiesgo, ByVal db As IDataBase) As Integer
			' Every column, idEmpresa included, is rewritten from row 0, so fields the caller did
			' not change must still hold their current values.
			Dim sql As String = "UPDATE ModRiesgo SET nombreModalidad = @nombreModalidad, descripcionModalidad = @descripcionModalidad, codigo = @codigo, idEmpresa = @idEmpresa WHERE idModRiesgo = @idModRiesgo"
			Dim parameters(4) As CmdParameter
			parameters(0) = New CmdParameter("@idModRiesgo", modeloRiesgo.TblModRiesgo.Item(0).idModRiesgo)
			parameters(1) = New CmdParameter("@idEmpresa", modeloRiesgo.TblModRiesgo.Item(0).idEmpresa)
			parameters(2) = New CmdParameter("@nombreModalidad", modeloRiesgo.TblModRiesgo.Item(0).nombreModalidad)
			parameters(3) = New CmdParameter("@descripcionModalidad", modeloRiesgo.TblModRiesgo.Item(0).descripcionModalidad)
			'---------**Consultar Codigo Modelo de Riesgo antes de guardar **------------
			If modeloRiesgo.TblModRiesgo.Item(0).codigo = "" Then
				' Same rule as on insert: an empty code is sent as NULL.
				parameters(4) = New CmdParameter("@codigo", DBNull.Value)
			Else
				parameters(4) = New CmdParameter("@codigo", modeloRiesgo.TblModRiesgo.Item(0).codigo)
			End If

			'--------**Fin**------------

			db.ExecuteCommand(sql, CommandType.Text, parameters)
			' Returns the existing id, so both branches of GuardarModeloRiesgo give the caller the
			' model's key.
			Return modeloRiesgo.TblModRiesgo.Item(0).idModRiesgo
		End Function

		Public Function ConsultarCategoriasAsociadasAModeloDeRiesgo(ByVal idModRiesgo As Integer, ByVal idEmpresa As Integer, ByVal db As IDataBase) As DsCategoriaRiesgo Implements IDaoModeloRiesgo.ConsultarCategoriasAsociadasAModeloDeRiesgo

			' Both the company and the model must match; rows are ordered by idCategoriaRiesgo.
			Dim sql As String = "SELECT cr.idCategoriaRiesgo, cr.descripcionCategoria, cr.codigo FROM CategoriaRiesgo cr WHERE cr.idEmpresa = @idEmpresa AND cr.idModRiesgo = @idModRiesgo ORDER BY cr.idCategoriaRiesgo"

			Dim ds As New DsCategoriaRiesgo
			Dim dsCaRiesgo As New DataSet

			Dim parameters(1) As CmdParameter

			parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
			parameters(1) = New CmdParameter("@idModRiesgo", idModRiesgo)

			db.ExecuteQuery(dsCaRiesgo, sql, CommandType.Text, parameters)
			ds.TblCategoriaRiesgo.Merge(dsCaRiesgo.Tables(0))

			Return ds
		End Function

		Public Function ConsultarModelos() As DsModelo Implements IDaoModeloRiesgo.ConsultarModelos

			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			Dim sql As String

			' Reads every Modelo row with no filter or ordering.
			sql = "SELECT * FROM  Modelo "

			Dim ds As New DsModelo
			Dim dsModelo As New DataSet

			db.ExecuteQuery(dsModelo, sql, CommandType.Text)

			ds.TblModelo.Merge(dsModelo.Tables(0))

			Return ds

		End Function

	End Class
End Namespace
