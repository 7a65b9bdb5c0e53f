' Reads and writes rows of the Empresa table and answers related lookups: method names,
' dependent-row counts, licenses and company relations. Most read methods fetch an IDataBase from
' the locator, run a parameterized text query into an untyped DataSet, and merge its first table
' into a new typed DsEmpresa. GuardarEmpresa and EliminarEmpresa run on the IDataBase the caller
' passes in, while ActualizarMetodo fetches its own. GuardarEmpresa chooses between insert and
' update from the first row's idEmpresa, and an insert writes the new identity back into that row.
Imports System.Data.SqlClient

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

Namespace ConfiguracionEmpresa

	''' <summary>
	''' Holds no fields; each call obtains or receives its own database object, so an instance keeps
	''' no state between calls.
	''' </summary>
	Public Class DaoEmpresa
		Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa

		''' <summary>
		''' Metodo que consulta todas las empresas
		''' </summary>
		''' <returns></returns>
		''' <remarks></remarks>

		Public Function ConsultarEmpresa() As Alvozo.LogicaNegocio.DsEmpresa.tblEmpresaDataTable Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa.ConsultarEmpresa
			Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim sqlCommand As String
			sqlCommand = "SELECT * FROM EMPRESA"
			Dim dsEmpresa As New LogicaNegocio.DsEmpresa
			Dim uDataSet As New DataSet
			' ExecuteQuery fills uDataSet, and Tables(0) is the first result set; with no matching
			' rows it is empty and an empty typed table is returned.
			db.ExecuteQuery(uDataSet, sqlCommand, CommandType.Text)
			' Merge copies the untyped rows into the typed tblEmpresa, matching columns by name,
			' so callers get typed row access.
			dsEmpresa.tblEmpresa.Merge(uDataSet.Tables(0))
			Return dsEmpresa.tblEmpresa
		End Function

		''' <summary>
		''' Obtiene una Empresa por su Nombre 
		''' </summary>

		Public Function ObtenerEmpresaPorNombre(ByVal nombreEmpresa As String) As Alvozo.LogicaNegocio.DsEmpresa.tblEmpresaDataTable Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa.ObtenerEmpresaPorNombre
			Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim sqlCommand As String
			' An exact, parameterized match; nothing here limits the result to one row, so callers
			' may get zero, one or several companies.
			sqlCommand = "SELECT * FROM EMPRESA WHERE NOMBREEMPRESA = @NOMBREEMPRESA"
			Dim dsEmpresa As New LogicaNegocio.DsEmpresa
			Dim uDataSet As New DataSet
			Dim uParametros() As CmdParameter = New CmdParameter(0) {}
			uParametros(0) = New CmdParameter("@NOMBREEMPRESA", nombreEmpresa)
			db.ExecuteQuery(uDataSet, sqlCommand, CommandType.Text, uParametros)
			dsEmpresa.tblEmpresa.Merge(uDataSet.Tables(0))
			Return dsEmpresa.tblEmpresa
		End Function

		Public Function ObtenerEmpresaPorCodigo(ByVal codigo As String) As Alvozo.LogicaNegocio.DsEmpresa.tblEmpresaDataTable Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa.ObtenerEmpresaPorCodigo
			Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim sqlCommand As String
			' Same pattern as the name lookup, filtered on the company's own codigo column.
			sqlCommand = "SELECT * FROM EMPRESA WHERE codigo = @codigo"
			Dim dsEmpresa As New LogicaNegocio.DsEmpresa
			Dim uDataSet As New DataSet
			Dim uParametros() As CmdParameter = New CmdParameter(0) {}
			uParametros(0) = New CmdParameter("@codigo", codigo)
			db.ExecuteQuery(uDataSet, sqlCommand, CommandType.Text, uParametros)
			dsEmpresa.tblEmpresa.Merge(uDataSet.Tables(0))
			Return dsEmpresa.tblEmpresa

		End Function

		''' <summary>
		''' Only row 0 of tblEmpresa is read, so the dataset must hold at least one row. A null or
		''' non-positive idEmpresa inserts: idEmpresa 0 calls InsertarEmpresa, while idEmpresa 7
		''' updates company 7 and returns 7.
		''' </summary>
		Public Function GuardarEmpresa(ByVal empresa As Alvozo.LogicaNegocio.DsEmpresa, ByVal db As AccesoDatos.IDataBase) As Integer Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa.GuardarEmpresa
			If Not empresa.tblEmpresa(0).IsidEmpresaNull Then
				If empresa.tblEmpresa(0).idEmpresa > 0 Then
					Return ActualizarEmpresa(empresa, db)
				Else
					Return InsertarEmpresa(empresa, db)
				End If
			Else
				Return InsertarEmpresa(empresa, db)
			End If
		End Function

		Private Function InsertarEmpresa(ByVal empresa As Alvozo.LogicaNegocio.DsEmpresa, ByVal db As AccesoDatos.IDataBase) As Integer
			Dim idEmpresa As Integer
			Dim sqlCommand As String
			' The vbTab separators are only whitespace to SQL. SELECT @@Identity makes the
			' identity generated by the insert the scalar that ExecuteScalar returns. logo is not
			' in the column list, so only ActualizarEmpresa writes it.
			sqlCommand = "INSERT INTO Empresa (" & vbTab & "idSector," & vbTab & "idTipoEmpresa," & vbTab & "nombreEmpresa," & vbTab & "descripcionEmpresa," & vbTab & "fechaConstitucion," & vbTab & "direccionPrincipal," & vbTab & "telefono," & vbTab & "idMetodo, codigo) VALUES(" & vbTab & "@idSector," & vbTab & "@idTipoEmpresa," & vbTab & "@nombreEmpresa," & vbTab & "@descripcionEmpresa," & vbTab & "@fechaConstitucion," & vbTab & "@direccionPrincipal," & vbTab & "@telefono," & vbTab & "@idMetodo, @codigo); SELECT @@Identity; "
			Dim uParametros() As CmdParameter = New CmdParameter(8) {}
			' These fields are read through the typed row accessors with no null check, so each
			' must hold a value in row 0 before saving.
			uParametros(0) = New CmdParameter("@idSector", empresa.tblEmpresa(0).idSector)
			uParametros(1) = New CmdParameter("@idTipoEmpresa", empresa.tblEmpresa(0).idTipoEmpresa)
			uParametros(2) = New CmdParameter("@nombreEmpresa", empresa.tblEmpresa(0).nombreEmpresa)
			uParametros(3) = New CmdParameter("@descripcionEmpresa", empresa.tblEmpresa(0).descripcionEmpresa)
			uParametros(4) = New CmdParameter("@fechaConstitucion", empresa.tblEmpresa(0).fechaConstitucion)
			uParametros(5) = New CmdParameter("@direccionPrincipal", empresa.tblEmpresa(0).direccionPrincipal)
			uParametros(6) = New CmdParameter("@telefono", empresa.tblEmpresa(0).telefono)
			uParametros(7) = New CmdParameter("@idMetodo", empresa.tblEmpresa(0).idMetodo)
			uParametros(8) = New CmdParameter("@codigo", empresa.tblEmpresa(0).codigo)
			' CInt converts the scalar returned by SELECT @@Identity to the Integer this method
			' returns.
			idEmpresa = CInt(db.ExecuteScalar(sqlCommand, CommandType.Text, uParametros))
			' Writing the id back means a second GuardarEmpresa on the same dataset takes the
			' update path; if the insert yields 15, row 0 now carries 15 and the next save calls
			' ActualizarEmpresa.
			empresa.tblEmpresa(0).idEmpresa = idEmpresa
			Return idEmpresa
		End Function

		Private Function ActualizarEmpresa(ByVal empresa As Alvozo.LogicaNegocio.DsEmpresa, ByVal db As AccesoDatos.IDataBase) As Integer
			Dim sqlCommand As String
			sqlCommand = "UPDATE Empresa SET idSector = @idSector, idTipoEmpresa = @idTipoEmpresa, nombreEmpresa = @nombreEmpresa, descripcionEmpresa = @descripcionEmpresa, fechaConstitucion = @fechaConstitucion, direccionPrincipal = @direccionPrincipal, telefono = @telefono, idMetodo = @idMetodo, logo = @logo, codigo = @codigo WHERE idEmpresa = @idEmpresa"
			' Eleven parameters, indexes 0 to 10; they bind by name, so their order need not
			' follow the SQL text.
			Dim uParametros() As CmdParameter = New CmdParameter(10) {}
			uParametros(0) = New CmdParameter("@idEmpresa", empresa.tblEmpresa(0).idEmpresa)
			uParametros(1) = New CmdParameter("@idSector", empresa.tblEmpresa(0).idSector)
			uParametros(2) = New CmdParameter("@idTipoEmpresa", empresa.tblEmpresa(0).idTipoEmpresa)
			uParametros(3) = New CmdParameter("@nombreEmpresa", empresa.tblEmpresa(0).nombreEmpresa)
			uParametros(4) = New CmdParameter("@descripcionEmpresa", empresa.tblEmpresa(0).descripcionEmpresa)
			uParametros(5) = New CmdParameter("@fechaConstitucion", empresa.tblEmpresa(0).fechaConstitucion)
			uParametros(6) = New CmdParameter("@direccionPrincipal", empresa.tblEmpresa(0).direccionPrincipal)
			uParametros(7) = New CmdParameter("@telefono", empresa.tblEmpresa(0).telefono)
			uParametros(8) = New CmdParameter("@idMetodo", empresa.tblEmpresa(0).idMetodo)
			' CObj gives both If branches the type Object; a null logo in the row is sent as
			' DBNull.Value, so clearing it in the row clears it in the table.
			uParametros(9) = New CmdParameter("@logo", If(empresa.tblEmpresa(0).IslogoNull(), DBNull.Value, CObj(empresa.tblEmpresa(0).logo)))
			uParametros(10) = New CmdParameter("@codigo", empresa.tblEmpresa(0).codigo)
			db.ExecuteCommand(sqlCommand, CommandType.Text, uParametros)
			' Returns the row's own id rather than an affected-row count, so an id with no
			' matching row updates nothing yet still returns that id.
			Return empresa.tblEmpresa(0).idEmpresa
		End Function

		Public Function ObtenerNombreMetodoPorIdEmpresa(ByVal idEmpresa As Integer) As Alvozo.LogicaNegocio.DsEmpresa Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa.ObtenerNombreMetodoPorIdEmpresa
			Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim sqlCommand As String
			' The WHERE clause joins the two tables, so a company whose idMetodo matches no
			' MetodoEvaluacion row yields zero rows. The whole DsEmpresa is returned, not just the
			' table.
			sqlCommand = "SELECT m.nombreMetodo,e.idMetodo from MetodoEvaluacion m, Empresa e where e.idEmpresa = @idEmpresa and e.idMetodo = m.idMetodo"
			Dim dsEmpresa As New LogicaNegocio.DsEmpresa
			Dim uDataSet As New DataSet
			Dim uParametros() As CmdParameter = New CmdParameter(0) {}
			uParametros(0) = New CmdParameter("@idEmpresa", idEmpresa)
			db.ExecuteQuery(uDataSet, sqlCommand, CommandType.Text, uParametros)
			dsEmpresa.tblEmpresa.Merge(uDataSet.Tables(0))
			Return dsEmpresa
		End Function

		Public Function CargarEmpresa(ByVal IdEmpresa As Integer) As Alvozo.LogicaNegocio.DsEmpresa Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa.CargarEmpresa
			Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim sqlCommand As String
			' The alias codigoMetodo keeps the method's code apart from the company's own codigo
			' column, which e.* already supplies.
			sqlCommand = "SELECT e.*, me.codigo as codigoMetodo FROM Empresa e, MetodoEvaluacion me WHERE e.idEmpresa = @idEmpresa AND  e.idMetodo = me.idMetodo "
			Dim dsEmpresa As New LogicaNegocio.DsEmpresa
			Dim uDataSet As New DataSet
			Dim uParametros() As CmdParameter = New CmdParameter(0) {}
			uParametros(0) = New CmdParameter("@idEmpresa", IdEmpresa)
			db.ExecuteQuery(uDataSet, sqlCommand, CommandType.Text, uParametros)
			dsEmpresa.tblEmpresa.Merge(uDataSet.Tables(0))
			Return dsEmpresa
		End Function

		Public Function ContarEmpresaEnAreaOrganizacional(ByVal idEmpresa As Integer) As Integer Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa.ContarEmpresaEnAreaOrganizacional
			Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim sqlCommand As String
			' The count is returned as an Integer; 0 means no AreaOrganizacional row references
			' the company.
			sqlCommand = "SELECT COUNT(*) FROM AreaOrganizacional WHERE idEmpresa = @idEmpresa"
			Dim uParametros() As CmdParameter = New CmdParameter(0) {}
			uParametros(0) = New CmdParameter("@idEmpresa", idEmpresa)
			Return CInt(db.ExecuteScalar(sqlCommand, CommandType.Text, uParametros))
		End Function

		Public Function ContarEmpresaEnEstudio(ByVal idEmpresa As Integer) As Integer Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa.ContarEmpresaEnEstudio
			Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim sqlCommand As String
			' Same count as above, over Estudio rows that reference the company.
			sqlCommand = "SELECT COUNT(*) FROM Estudio WHERE idEmpresa = @idEmpresa"
			Dim uParametros() As CmdParameter = New CmdParameter(0) {}
			uParametros(0) = New CmdParameter("@idEmpresa", idEmpresa)
			Return CInt(db.ExecuteScalar(sqlCommand, CommandType.Text, uParametros))
		End Function

		''' <summary>
		''' Runs on the caller's IDataBase and checks no dependents itself; the Contar methods
		''' report AreaOrganizacional and Estudio rows that reference the company.
		''' </summary>
		Public Sub EliminarEmpresa(ByVal IdEmpresa As Integer, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa.EliminarEmpresa
			Dim sqlCommand As String
			sqlCommand = "DELETE FROM EMPRESA WHERE idEmpresa = @idEmpresa"
			Dim uParametros() As CmdParameter = New CmdParameter(0) {}
			uParametros(0) = New CmdParameter("@idEmpresa", IdEmpresa)
			db.ExecuteCommand(sqlCommand, CommandType.Text, uParametros)
		End Sub

		Public Sub ActualizarMetodo(ByVal IdEmpresa As Integer, ByVal idMetodo As Integer) Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa.ActualizarMetodo
			' Unlike the other write methods, this one fetches its own database object from the
			' locator instead of taking one from the caller.
			Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim sqlCommand As String
			sqlCommand = "UPDATE Empresa SET idMetodo = @idMetodo WHERE idEmpresa = @idEmpresa"
			Dim uParametros() As CmdParameter = New CmdParameter(1) {}
			uParametros(0) = New CmdParameter("@idEmpresa", idEmpresa)
			uParametros(1) = New CmdParameter("@idMetodo", idMetodo)
			db.ExecuteCommand(sqlCommand, CommandType.Text, uParametros)
		End Sub

		Public Function ObtenerNombreMetodoPorIdEstudio(ByVal idEstudio As Integer) As Alvozo.LogicaNegocio.DsEmpresa Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa.ObtenerNombreMetodoPorIdEstudio
			Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim sqlCommand As String
			' Joins study to company to method, so the result names the method of the company that
			' owns the study; a study with no match on either join yields zero rows.
			sqlCommand = "SELECT me.nombreMetodo, emp.idEmpresa FROM Estudio e, Empresa emp, MetodoEvaluacion me WHERE e.idEstudio = @idEstudio AND e.idEmpresa = emp.idEmpresa AND emp.idMetodo = me.idMetodo"
			Dim dsEmpresa As New LogicaNegocio.DsEmpresa
			Dim uDataSet As New DataSet
			Dim uParametros() As CmdParameter = New CmdParameter(0) {}
			uParametros(0) = New CmdParameter("@idEstudio", idEstudio)
			db.ExecuteQuery(uDataSet, sqlCommand, CommandType.Text, uParametros)
			dsEmpresa.tblEmpresa.Merge(uDataSet.Tables(0))
			Return dsEmpresa
		End Function

		Public Function LicenciaAdquirida(ByVal idEmpresa As Integer) As DataSet Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa.LicenciaAdquirida
			Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim uDataSet As New DataSet
			Dim sqlCommand As String
			' idEmpresa 0 lists every company that has a license; any other id returns that one
			' company's row even when its licencia is null.
			If idEmpresa = 0 Then
				sqlCommand = "SELECT licencia, nombreEmpresa FROM Empresa WHERE licencia IS NOT NULL"
				db.ExecuteQuery(uDataSet, sqlCommand, CommandType.Text)
			Else
				sqlCommand = "SELECT licencia, nombreEmpresa FROM Empresa WHERE idEmpresa = @idEmpresa"
				Dim uParametros() As CmdParameter = New CmdParameter(0) {}
				uParametros(0) = New CmdParameter("@idEmpresa", idEmpresa)
				db.ExecuteQuery(uDataSet, sqlCommand, CommandType.Text, uParametros)
			End If
			' Tables(0).DataSet is uDataSet itself, so the whole filled DataSet is returned.
			Return uDataSet.Tables(0).DataSet
		End Function

		Public Function EmpresaRelacionada() As DataSet Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa.EmpresaRelacionada
			Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim sqlCommand As String
			' Relacion is 'P' when Licencia is set, 'E' when there is no license and no
			' idRelacionada, else 'S'; with Licencia null and idRelacionada 3 it is 'S'. No column
			' of Relacionada is selected, and the LEFT JOIN drops no Empresa row.
			sqlCommand = "SELECT Empresa.IdEmpresa, Empresa.NombreEmpresa,  Empresa.Licencia,  CASE WHEN Empresa.Licencia IS NOT NULL THEN 'P'  WHEN Empresa.idRelacionada IS NULL THEN 'E'  ELSE 'S' END AS Relacion  FROM Empresa  LEFT JOIN Empresa AS Relacionada  ON Relacionada.idEmpresa = empresa.idRelacionada "
			Dim uDataSet As New DataSet
			db.ExecuteQuery(uDataSet, sqlCommand, CommandType.Text)
			Return uDataSet.Tables(0).DataSet
		End Function

		Public Function EmpresaPorUsuario(ByVal idUsuario As Integer) As DataSet Implements AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa.EmpresaPorUsuario
			Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim sqlCommand As String
			' For a user whose idEmpresa is 0, the CASE compares Empresa.idEmpresa with itself, so
			' every company is joined. Otherwise only the user's company is returned, and an
			' unknown idUsuario returns no rows.
			sqlCommand = "SELECT Empresa.IdEmpresa, Empresa.NombreEmpresa, Empresa.Licencia, CASE WHEN Empresa.Licencia IS NOT NULL THEN 'P' WHEN Empresa.idRelacionada IS NULL THEN 'E' ELSE 'S' END AS Relacion FROM Usuario LEFT JOIN Empresa ON Empresa.idEmpresa = CASE WHEN Usuario.idEmpresa = 0 THEN Empresa.idEmpresa ELSE Usuario.idEmpresa END LEFT JOIN Empresa AS Relacionada ON Relacionada.idEmpresa = empresa.idRelacionada WHERE Usuario.idUsuario = @idUsuario "
			Dim uDataSet As New DataSet
			Dim uParametros() As CmdParameter = New CmdParameter(0) {}
			uParametros(0) = New CmdParameter("@idUsuario", idUsuario)
			db.ExecuteQuery(uDataSet, sqlCommand, CommandType.Text, uParametros)
			Return uDataSet.Tables(0).DataSet
		End Function
	End Class
End Namespace
