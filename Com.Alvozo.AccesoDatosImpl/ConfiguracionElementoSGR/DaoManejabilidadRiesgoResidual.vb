' Reads and updates a company's residual-risk manageability entries, whose display text is kept in
' DescripcionModificada. The two queries get their own IDataBase and merge the first result table
' into TblManejabilidadRiesgoResidual, while the update runs on the IDataBase the caller supplies.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
	Public Class DaoManejabilidadRiesgoResidual
		Implements IDaoManejabilidadRiesgoResidual

		Public Function ConsultarManejabilidadRiesgoPorIdEmpresa(ByVal idEmpresa As Integer) As DsManejabilidadRiesgoResidual Implements IDaoManejabilidadRiesgoResidual.ConsultarManejabilidadRiesgoPorIdEmpresa
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			' The text is aliased as Manejabilidad so it fills the typed column of that name.
			Dim sql As String = "SELECT mr.idManejabilidad, mr.idDescripcion, d.texto As Manejabilidad " + _
				"FROM ManejabilidadRiesgoResidual mr, DescripcionModificada d " + _
				"WHERE mr.idEmpresa = @idEmpresa AND mr.idDescripcion = d.idDescripcion"

			Dim ds As New DsManejabilidadRiesgoResidual
			Dim dsRes As New DataSet

			Dim parameters(0) As CmdParameter

			parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)


			db.ExecuteQuery(dsRes, sql, CommandType.Text, parameters)
			ds.TblManejabilidadRiesgoResidual.Merge(dsRes.Tables(0))

			Return ds
		End Function

		Public Function ConsultarManejabilidadRiesgoPorIdEmpresaAndDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsManejabilidadRiesgoResidual Implements IDaoManejabilidadRiesgoResidual.ConsultarManejabilidadRiesgoPorIdEmpresaAndDescripcion
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			' An exact text match within one company: a non-empty result shows that the
			' description already exists there. Only idManejabilidad and texto are selected, so
			' the other columns, idDescripcion included, are not filled in these rows.
			Dim sql As String = "SELECT mr.idManejabilidad, d.texto " + _
				"FROM ManejabilidadRiesgoResidual mr, DescripcionModificada d " + _
				"WHERE mr.idEmpresa = @idEmpresa AND mr.idDescripcion = d.idDescripcion AND d.texto = @Manejabilidad"

			Dim ds As New DsManejabilidadRiesgoResidual
			Dim dsRes As New DataSet

			Dim parameters(1) As CmdParameter

			parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
			parameters(1) = New CmdParameter("@Manejabilidad", descripcion)

			db.ExecuteQuery(dsRes, sql, CommandType.Text, parameters)
			ds.TblManejabilidadRiesgoResidual.Merge(dsRes.Tables(0))

			Return ds
		End Function

		Public Function ActualizarManejabilidadRiesgo(ByVal fila As DsManejabilidadRiesgoResidual.TblManejabilidadRiesgoResidualRow, ByVal db As IDataBase) As Object Implements IDaoManejabilidadRiesgoResidual.ActualizarManejabilidadRiesgo
			' Editing an entry rewrites only its description text, taken from the row's
			' Manejabilidad column. The row must carry idDescripcion, as rows from
			' ConsultarManejabilidadRiesgoPorIdEmpresa do.
			Dim sql As String = "UPDATE DescripcionModificada SET texto = @texto WHERE idDescripcion = @idDescripcion"

			Dim parameters(1) As CmdParameter
			parameters(0) = New CmdParameter("@idDescripcion", fila.idDescripcion)
			parameters(1) = New CmdParameter("@texto", fila.Manejabilidad)

			db.ExecuteCommand(sql, CommandType.Text, parameters)

			Return fila
		End Function

	End Class
End Namespace
