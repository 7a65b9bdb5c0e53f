' Reads, inserts, updates and deletes MotivoEstadoAccionBcp rows, each of which ties a reason text
' and a seleccionado flag to an improvement action. It also supplies a count and a per-state
' report of improvement actions within one monitoring. GuardarMotivoEstadoAccionBcp picks
' InsertarMotivoEstado or ActualizarMotivoEstado from the key of the dataset's first row, and both
' of those work on that first row only. The save path runs on the IDataBase the caller passes in,
' while the queries, the delete and the counts get their own from LocalizadorAccesoDatos. Results
' are merged into the typed DsMotivoEstadoAccionBcp, except the report, which returns the raw
' DataSet.
Imports System.Data
Namespace PlanContinuidadNegocio
	Public Class DaoMotivoEstadoAccionBcp
		Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoMotivoEstadoAccionBcp
		
		''' <summary>
		''' Looks up one reason by key; the typed table is empty if the key is unknown.
		''' </summary>
		Public Function ConsultaMotivoEstadoAccionporId(ByVal idMotivoEstadoAccionBcp As Integer) As Com.Alvozo.LogicaNegocio.DsMotivoEstadoAccionBcp Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoMotivoEstadoAccionBcp.ConsultaMotivoEstadoAccionporId
			
			Dim db As Com.Alvozo.AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)
			Dim cmd As String = _
				"SELECT * " + _
				"FROM MotivoEstadoAccionBcp  " + _
				"WHERE idMotivoEstadoAccionBcp = @idMotivoEstadoAccionBcp"
			Dim ds As New Com.Alvozo.LogicaNegocio.DsMotivoEstadoAccionBcp
			Dim tmp As New DataSet
			Dim prms(0) As Com.Alvozo.AccesoDatos.CmdParameter
			prms(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idMotivoEstadoAccionBcp", idMotivoEstadoAccionBcp)
			
			db.ExecuteQuery(tmp, cmd, CommandType.Text, prms)
			
			ds.TblMotivoEstadoAccionBcp.Merge(tmp.Tables(0))
			
			Return ds
		End Function
		
		''' <summary>
		''' Deletes the reason by key; an unknown key removes nothing and is not reported as an
		''' error.
		''' </summary>
		Public Sub EliminarMotivoEstadoAccionBcp(ByVal idMotivoEstadoAccionBcp As Integer) Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoMotivoEstadoAccionBcp.EliminarMotivoEstadoAccionBcp
			Dim db As Com.Alvozo.AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)
			
			Dim cmd As String = _
				"DELETE FROM MotivoEstadoAccionBcp WHERE idMotivoEstadoAccionBcp = @idMotivoEstadoAccionBcp"
			Dim prms(0) As Com.Alvozo.AccesoDatos.CmdParameter
			prms(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idMotivoEstadoAccionBcp", idMotivoEstadoAccionBcp)
			db.ExecuteCommand(cmd, CommandType.Text, prms)	
		End Sub
		
		''' <summary>
		''' Chooses the write from the first row's key: a non-null key greater than zero means an
		''' update, while a null key or one of zero or less means an insert. For example, key 0 goes
		''' to InsertarMotivoEstado and key 12 goes to ActualizarMotivoEstado. Either way, the
		''' returned Object holds the row's key.
		''' </summary>
		Public Function GuardarMotivoEstadoAccionBcp(ByVal motivoEstado As Com.Alvozo.LogicaNegocio.DsMotivoEstadoAccionBcp, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Object Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoMotivoEstadoAccionBcp.GuardarMotivoEstadoAccionBcp
			If(Not motivoEstado.TblMotivoEstadoAccionBcp(0).IsidMotivoEstadoAccionBcpNull())then
				If(motivoEstado.TblMotivoEstadoAccionBcp(0).idMotivoEstadoAccionBcp > 0)then
					Return ActualizarMotivoEstado(motivoEstado, db)
				Else
					Return InsertarMotivoEstado(motivoEstado, db)
				End if
			Else
				Return InsertarMotivoEstado(motivoEstado, db)
			End If
			
		End Function
	
		''' <summary>
		''' Inserts the first row and fetches the new identity in the same batch with
		''' SCOPE_IDENTITY, which reports the identity created in this scope rather than one created
		''' by triggers.
		''' </summary>
		Public Function InsertarMotivoEstado(ByVal motivoEstado As Com.Alvozo.LogicaNegocio.DsMotivoEstadoAccionBcp, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer
			
			Dim cmd As String = _
			"INSERT INTO MotivoEstadoAccionBcp " + _
			"(" + vbTab + _
			"idAccionMejoramientoBcp," + _
			vbTab + "motivo," + _
			vbTab + "seleccionado" + _
			") " + _
			"VALUES(" + _
			vbTab + "@idAccionMejoramientoBcp," + _
			vbTab + "@motivo," + _
			vbTab + "@seleccionado" + _
			"); SELECT SCOPE_IDENTITY();"
		
			Dim prms(2) As Com.Alvozo.AccesoDatos.CmdParameter
			prms(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idAccionMejoramientoBcp", motivoEstado.TblMotivoEstadoAccionBcp(0).idAccionMejoramientoBcp)
			prms(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@motivo", motivoEstado.TblMotivoEstadoAccionBcp(0).motivo)
			prms(2) = New Com.Alvozo.AccesoDatos.CmdParameter("@seleccionado", motivoEstado.TblMotivoEstadoAccionBcp(0).seleccionado)
			
			' SCOPE_IDENTITY comes back as a decimal, so CInt turns it into the integer key.
			Dim idMotivoEstado As Integer = CInt(db.ExecuteScalar(cmd, CommandType.Text, prms))
			' Writing the key back means a later GuardarMotivoEstadoAccionBcp call on the same
			' dataset takes the update branch instead of inserting a second row.
			motivoEstado.TblMotivoEstadoAccionBcp(0).idMotivoEstadoAccionBcp = idMotivoEstado
			
			Return idMotivoEstado
			
		End Function
		
		''' <summary>
		''' Rewrites every column of the row chosen by the first row's key. It returns that same
		''' key, since an update creates no new one.
		''' </summary>
		Public Function ActualizarMotivoEstado(ByVal motivoEstado As Com.Alvozo.LogicaNegocio.DsMotivoEstadoAccionBcp, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer
			
			Dim cmd As String= _
			"UPDATE MotivoEstadoAccionBcp SET " + _
			"idAccionMejoramientoBcp = @idAccionMejoramientoBcp, " + _
			"motivo = @motivo, " + _
			"seleccionado = @seleccionado " + _
			"WHERE idMotivoEstadoAccionBcp = @idMotivoEstadoAccionBcp"
		
			Dim prms(3) As Com.Alvozo.AccesoDatos.CmdParameter
			prms(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idMotivoEstadoAccionBcp", motivoEstado.TblMotivoEstadoAccionBcp(0).idMotivoEstadoAccionBcp)
			prms(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idAccionMejoramientoBcp", motivoEstado.TblMotivoEstadoAccionBcp(0).idAccionMejoramientoBcp)
			prms(2) = New Com.Alvozo.AccesoDatos.CmdParameter("@motivo", motivoEstado.TblMotivoEstadoAccionBcp(0).motivo)
			prms(3) = New Com.Alvozo.AccesoDatos.CmdParameter("@seleccionado", motivoEstado.TblMotivoEstadoAccionBcp(0).seleccionado)
			db.ExecuteCommand(cmd, CommandType.Text, prms)
			
			Return motivoEstado.TblMotivoEstadoAccionBcp(0).idMotivoEstadoAccionBcp
		End Function
		
		''' <summary>
		''' Matches both the action and the exact reason text, which lets a caller see whether that
		''' reason is already stored for the action. If several rows match, all of them come back.
		''' </summary>
		Public Function ConsultarMotivoPorDescripcionAndAccionMejoramiento(ByVal idAccionMejoramientoBcp As integer, ByVal motivo As String) As Com.Alvozo.LogicaNegocio.DsMotivoEstadoAccionBcp Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoMotivoEstadoAccionBcp.ConsultarMotivoPorDescripcionAndAccionMejoramiento
		
			Dim db As Com.Alvozo.AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)
		
			Dim cmd As String = _
				"SELECT * " + _
				"FROM MotivoEstadoAccionBcp  " + _
				"WHERE idAccionMejoramientoBcp = @idAccionMejoramientoBcp AND motivo = @motivo" 
			Dim ds As New Com.Alvozo.LogicaNegocio.DsMotivoEstadoAccionBcp
			Dim tmp As New DataSet
			Dim prms(1) As Com.Alvozo.AccesoDatos.CmdParameter
			prms(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idAccionMejoramientoBcp", idAccionMejoramientoBcp)
			prms(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@motivo", motivo)
					
			db.ExecuteQuery(tmp, cmd, CommandType.Text, prms)
			
			ds.TblMotivoEstadoAccionBcp.Merge(tmp.Tables(0))
			
			Return ds
			
		End function
		
		''' <summary>
		''' Counts the improvement actions in the given state whose plan belongs to the given
		''' monitoring, joining each action to its PlanMejoramientoBcp row. COUNT without GROUP BY
		''' always returns one row, 0 when nothing matches, so CInt always receives a number.
		''' </summary>
		Public Function ConsultarNumeroAccionesMejoramientoPorIdEstadoAccion(ByVal idEstadoAccion As Integer, ByVal idMonitoreoBcp As Integer) As Integer Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoMotivoEstadoAccionBcp.ConsultarNumeroAccionesMejoramientoPorIdEstadoAccion
			Dim db As Com.Alvozo.AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)
			
			Dim cmd As String = "SELECT COUNT(am.idAccionMejoramientoBcp) FROM AccionMejoramientoBcp am, PlanMejoramientoBcp pm WHERE am.idEstadoAccion = @idEstadoAccion AND pm.idMonitoreoBcp = @idMonitoreoBcp AND am.idPlanMejoramientoBcp = pm.idPlanMejoramientoBcp"
			
			Dim prms(1) As Com.Alvozo.AccesoDatos.CmdParameter
			prms(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstadoAccion", idEstadoAccion)
			prms(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
			Dim numero As Integer = CInt(db.ExecuteScalar(cmd, CommandType.Text, prms))
			Return numero
		End Function
		
		''' <summary>
		''' Groups the monitoring's actions by state and returns the number of actions in each. Each
		''' state is labelled as its recommendation value and description text joined by ' - ', for
		''' example '2 - En curso' for value 2 with text En curso. States with no actions produce no
		''' row, because every join is an inner join.
		''' </summary>
		Public Function ReporteEstadisticaEstadoAccionesMejoramiento(ByVal IdMonitoreoBcp As Integer) As DataSet Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoMotivoEstadoAccionBcp.ReporteEstadisticaEstadoAccionesMejoramiento
			Dim db As Com.Alvozo.AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)
		
			' Porcentaje is the constant 0.0 on every row; this method does not compute it.
			Dim cmd As String = "SELECT (CONVERT(VARCHAR, er.valorRecomendacion)+' - ' +der.texto) as EstadoAccionTratamiento, COUNT(am.idAccionMejoramientoBcp)AS TotalAcciones, 0.0 AS Porcentaje FROM AccionMejoramientoBcp am, PlanMejoramientoBcp pm, EstadoRecomendacion er, DescripcionModificada der WHERE pm.idMonitoreoBcp = @idMonitoreoBcp AND  pm.idPlanMejoramientoBcp = am.idPlanMejoramientoBcp AND am.idEstadoAccion = er.idEstadoAccion AND er.idDescripcion = der.idDescripcion GROUP BY er.valorRecomendacion, der.texto"
			
			Dim tmp As New DataSet
			Dim prms(0) As Com.Alvozo.AccesoDatos.CmdParameter
			prms(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@IdMonitoreoBcp", IdMonitoreoBcp)
			db.ExecuteQuery(tmp, cmd, CommandType.Text, prms)
			
			' Returned untyped, so callers read EstadoAccionTratamiento, TotalAcciones and
			' Porcentaje by column name from the first table.
			Return tmp
		End Function
		
	End Class
End Namespace
