' Reads and writes MonitoreoBcp rows for a company, using the anterior column to tell the current
' monitoring from the previous one. A value of 0 marks the current row and 1 marks the previous
' row. CambiarUltimoMonitoreo sets it to NULL, so that row matches neither loader. Queries fill a
' plain DataSet, and its first table is merged into a typed DsMonitoreoBcp. Methods without a db
' argument get their own IDataBase from LocalizadorAccesoDatos, while the others run on the one
' the caller passes in, so the caller can chain them on the same database object.
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports System.Data
Namespace PlanContinuidadNegocio
	Public Class DaoMonitoreoBcp
		Implements IDaoMonitoreoBcp
		
		''' <summary>
		''' Returns the company's rows whose anterior is 0 and leaves out rows holding 1 or NULL.
		''' The result can have zero or several rows, since nothing here limits it to one.
		''' </summary>
		Public Function CargarMonitoreoActualDeBcp(ByVal idEmpresa As Integer) As DsMonitoreoBcp Implements IDaoMonitoreoBcp.CargarMonitoreoActualDeBcp
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			
			Dim cmd As String = _
			"SELECT * FROM MonitoreoBcp WHERE idEmpresa = @idEmpresa AND anterior = 0"
			
			Dim ds As New DsMonitoreoBcp
			Dim tmp As New DataSet
			
			Dim prms(0) As CmdParameter
			prms(0) = New CmdParameter("@idEmpresa", idEmpresa)
			
			db.ExecuteQuery(tmp, cmd, CommandType.Text, prms)
			
			' Merge copies the query rows into the typed table by column name; when nothing
			' matches, the typed table is simply empty.
			ds.TblMonitoreoBcp.Merge(tmp.Tables(0))
			
			Return ds
		End Function
		
		''' <summary>
		''' Overwrites only the estado column of the row with that key; an unknown key changes no
		''' row.
		''' </summary>
		Public Sub ActualizarEstadoMonitoreoBcpPorIdMonitoreo(ByVal idMonitoreo As Integer, ByVal estado As Integer) Implements IDaoMonitoreoBcp.ActualizarEstadoMonitoreoBcpPorIdMonitoreo
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			
			Dim cmd As String = _
			"UPDATE MonitoreoBcp " + _
			"SET estado = @estado " + _
			"WHERE idMonitoreoBcp = @idMonitoreo"
			
			Dim prms(1) As CmdParameter
			prms(0) = New CmdParameter("@idMonitoreo", idMonitoreo)
			prms(1) = New CmdParameter("@estado", estado)
			
			db.ExecuteCommand(cmd, CommandType.Text, prms)
		End Sub
		
		''' <summary>
		''' Applies no filter on anterior, so the company's current, previous and NULL-marked rows
		''' all come back.
		''' </summary>
		Public Function ConsultarMonitoreosExistentesPorEmpresa(ByVal idEmpresa As Integer, ByVal db As IDataBase) As DsMonitoreoBcp Implements IDaoMonitoreoBcp.ConsultarMonitoreosExistentesPorEmpresa
		
			Dim cmd As String = "SELECT * FROM MonitoreoBcp WHERE idEmpresa = @idEmpresa "
			Dim ds As New DsMonitoreoBcp
			Dim tmp As New DataSet
		
			Dim prms(0) As CmdParameter
			prms(0) = New CmdParameter("@idEmpresa", idEmpresa)
		
			db.ExecuteQuery(tmp, cmd, CommandType.Text, prms)
		
			ds.TblMonitoreoBcp.Merge(tmp.Tables(0))
		
			Return ds
	
		End Function
		
		''' <summary>
		''' Setting anterior to NULL takes the row out of both the anterior = 0 and anterior = 1
		''' queries.
		''' </summary>
		Public Sub CambiarUltimoMonitoreo(ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase) Implements IDaoMonitoreoBcp.CambiarUltimoMonitoreo
		
			Dim cmd As String = _
			"UPDATE MonitoreoBcp " + _
			"SET anterior = @anterior " + _
			"WHERE idMonitoreoBcp = @idMonitoreoBcp"
		
			Dim prms(1) As CmdParameter
			prms(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
			prms(1) = New CmdParameter("@anterior", DBNull.Value)
		
			db.ExecuteCommand(cmd, CommandType.Text, prms)
				
		End Sub
		
		''' <summary>
		''' Passes True for anterior; the loaders compare anterior with 0 and 1, so this marks the
		''' row for CargarMonitoreoAnteriorDeBcp when the column stores True as 1.
		''' </summary>
		Public Sub ActualizarUltimoMonitoreo(ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase) Implements IDaoMonitoreoBcp.ActualizarUltimoMonitoreo
		
			Dim cmd As String = _
			"UPDATE MonitoreoBcp " + _
			"SET anterior = @anterior " + _
			"WHERE idMonitoreoBcp = @idMonitoreoBcp"
		
			Dim prms(1) As CmdParameter
			prms(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
			prms(1) = New CmdParameter("@anterior", True)
		
			db.ExecuteCommand(cmd, CommandType.Text, prms)
				
		End Sub
		
		''' <summary>
		''' Inserts a copy of the first row of monitoreoActual and reads the new key in the same
		''' batch through SCOPE_IDENTITY. Any further rows are ignored, and an empty table fails
		''' when row 0 is read.
		''' </summary>
		Public Function AbrirNuevoMonitoreoDeCumplimiento(ByVal monitoreoActual As DsMonitoreoBcp, ByVal db As IDataBase) As Object Implements IDaoMonitoreoBcp.AbrirNuevoMonitoreoDeCumplimiento
		
			Dim cmd As String = _
			"INSERT INTO MonitoreoBcp " + _
			"(" + _
			vbTab + "idEmpresa," + _
			vbTab + "fechaMonitoreo," + _
			vbTab + "estado, anterior" + _
			") " + _
			"VALUES(" + _
			vbTab + "@idEmpresa," + _
			vbTab + "@fechaMonitoreo," + _
			vbTab + "@estado, @anterior" + _
			"); SELECT SCOPE_IDENTITY(); "
		
			Dim prms(3) As CmdParameter
			prms(0) = New CmdParameter("@idEmpresa", monitoreoActual.TblMonitoreoBcp(0).idEmpresa)
			prms(1) = New CmdParameter("@fechaMonitoreo", monitoreoActual.TblMonitoreoBcp(0).fechaMonitoreo)
			prms(2) = New CmdParameter("@estado", monitoreoActual.TblMonitoreoBcp(0).estado)
			prms(3) = New CmdParameter("@anterior", monitoreoActual.TblMonitoreoBcp(0).anterior)
			' SCOPE_IDENTITY yields a decimal, so CInt converts it; the key is then written into
			' the passed row so the caller's dataset points at the stored record.
			Dim idMomonitoreo As Integer = CInt(db.ExecuteScalar(cmd, CommandType.Text, prms))
			monitoreoActual.TblMonitoreoBcp(0).idMonitoreoBcp = idMomonitoreo
			
			Return idMomonitoreo
			
		End Function
		
		''' <summary>
		''' Lists the company's typed areas that are linked through ActividadArea and
		''' ActividadRequerimiento to at least one RequerimientoBcp. Every selected column comes
		''' from the area, so DISTINCT collapses the many link chains into one row per area. The
		''' first column is a label such as '5 - Compras' for idArea 5 named Compras.
		''' </summary>
		Public Function ConsultarAreasConTipoAreaAsociadaPorEmpresa(ByVal idEmpresa As Integer) As DsAreaOrganizacional Implements IDaoMonitoreoBcp.ConsultarAreasConTipoAreaAsociadaPorEmpresa
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		
			Dim cmd As String = _
			"SELECT DISTINCT (Convert(varchar, a.idArea)+ ' - '+ a.nombreArea) as nombreArea, a.* " + _
			"FROM AreaOrganizacional a, ActividadArea aa, ActividadRequerimiento ar, RequerimientoBcp r " + _
			"WHERE a.idEmpresa = @idEmpresa AND a.idTipoArea IS NOT NULL AND a.idArea = aa.idArea AND aa.idActividadCritica = ar.idActividadCritica AND ar.idRequerimientoBcp = r.idRequerimientoBcp " + _
			"ORDER BY a.idArea "
		
			Dim ds As New DsAreaOrganizacional
			Dim tmp As New DataSet
		
			Dim prms(0) As CmdParameter
			prms(0) = New CmdParameter("@idEmpresa", idEmpresa)
		
			db.ExecuteQuery(tmp, cmd, CommandType.Text, prms)
		
			ds.TblAreaOrganizacional.Merge(tmp.Tables(0))
		
			Return ds
		End Function
		
		''' <summary>
		''' Returns the full monitoring row for the key, including its idEmpresa; the result is
		''' empty when the key does not exist.
		''' </summary>
		Public Function ConsultarEmpresaPorIdMonitoreo(ByVal idMonitoreoBcp As Integer) As DsMonitoreoBcp Implements IDaoMonitoreoBcp.ConsultarEmpresaPorIdMonitoreo
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		
			Dim cmd As String = "SELECT * FROM MonitoreoBcp WHERE idMonitoreoBcp = @idMonitoreoBcp "
			Dim ds As New DsMonitoreoBcp
			Dim tmp As New DataSet
		
			Dim prms(0) As CmdParameter
			prms(0) = New CmdParameter("@idMonitoreoBcp", idMonitoreoBcp)
		
			db.ExecuteQuery(tmp, cmd, CommandType.Text, prms)
		
			ds.TblMonitoreoBcp.Merge(tmp.Tables(0))
		
			Return ds
		End Function
		
		''' <summary>
		''' Same as CargarMonitoreoActualDeBcp, but filters on anterior = 1.
		''' </summary>
		Public Function CargarMonitoreoAnteriorDeBcp(ByVal idEmpresa As Integer) As DsMonitoreoBcp Implements IDaoMonitoreoBcp.CargarMonitoreoAnteriorDeBcp
			Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		
			Dim cmd As String = _
			"SELECT * FROM MonitoreoBcp WHERE idEmpresa = @idEmpresa AND anterior = 1"
			
			Dim ds As New DsMonitoreoBcp
			Dim tmp As New DataSet
		
			Dim prms(0) As CmdParameter
			prms(0) = New CmdParameter("@idEmpresa", idEmpresa)
		
			db.ExecuteQuery(tmp, cmd, CommandType.Text, prms)
		
			ds.TblMonitoreoBcp.Merge(tmp.Tables(0))
		
			Return ds
		End Function
		
	End Class
End Namespace
