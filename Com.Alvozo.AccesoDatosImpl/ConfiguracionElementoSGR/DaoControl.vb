' Reads, saves and deletes rows of the Control table for one company's catalog of controls, and
' loads each result into the typed DsControl set. Saving goes through GuardarControl, which looks
' at the first TblControl row and sends it to a private insert or update; the insert writes the
' generated key back into that row. The save, delete and one lookup use the IDataBase the caller
' passes in, so they run on the caller's connection, while the other methods get their own from
' LocalizadorAccesoDatos. Each query fills a plain DataSet first and then merges its first table
' into TblControl, matching columns by name.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
	Public Class DaoControl
		Implements IDaoControl


		''' <summary>
		''' Only row 0 of TblControl is read, so the set must hold at least one row. A null or
		''' non-positive idControl means the row is new. For example, idControl 0 goes to
		''' InsertarControl and idControl 15 goes to ActualizarControl. Either way the result is the
		''' key of the saved row.
		''' </summary>
		Public Function GuardarControl(ByVal control As DsControl, ByVal db As AccesoDatos.IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoControl.GuardarControl
			If Not control.TblControl(0).IsidControlNull() Then
				If control.TblControl(0).idControl > 0 Then
					Return ActualizarControl(control, db)
				Else
					Return InsertarControl(control, db)
				End If
			Else
				Return InsertarControl(control, db)
			End If
		End Function

		''' <summary>
		''' Runs the INSERT and SELECT SCOPE_IDENTITY() as one batch, so the scalar read back is the
		''' identity created by this insert and not one made elsewhere on the connection.
		''' </summary>
		Private Function InsertarControl(ByVal control As DsControl, ByVal db As AccesoDatos.IDataBase) As Integer
			Dim sql As String = "INSERT INTO Control (	idEfectividadControl," & _
					"	idEmpresa," & _
					"	idClase," & _
					"	descripcionControl," & _
					"	detalleControl," & _
					"	idTipo, " & _
					"codigo, " & _
					"idUsuario" & _
				") VALUES(" & _
					"	@idEfectividadControl," & _
					"	@idEmpresa," & _
					"	@idClase," & _
					"	@descripcionControl," & _
					"	@detalleControl," & _
					"	@idTipo, " & _
					"@codigo, " & _
					"@idUsuario); " & _
					"SELECT SCOPE_IDENTITY();"

			' Array bounds in VB are inclusive, so param(7) holds eight parameters, one for each
			' placeholder in the VALUES list.
			Dim param(7) As AccesoDatos.CmdParameter
			param(0) = New AccesoDatos.CmdParameter("@idEfectividadControl", control.TblControl(0).idEfectividadControl)
			param(1) = New AccesoDatos.CmdParameter("@idEmpresa", control.TblControl(0).idEmpresa)
			param(2) = New AccesoDatos.CmdParameter("@idClase", control.TblControl(0).idClase)
			param(3) = New AccesoDatos.CmdParameter("@descripcionControl", control.TblControl(0).descripcionControl)
			param(4) = New AccesoDatos.CmdParameter("@detalleControl", control.TblControl(0).detalleControl)
			param(5) = New AccesoDatos.CmdParameter("@idTipo", control.TblControl(0).idTipo)
			param(6) = New AccesoDatos.CmdParameter("@codigo", control.TblControl(0).codigo)
            param(7) = New AccesoDatos.CmdParameter("@idUsuario", control.TblControl(0).idUsuario)

			' The scalar that SCOPE_IDENTITY returns is converted to Integer here.
			Dim idControl As Integer = db.ExecuteScalar(sql, CommandType.Text, param)
			' Writes the new key back into the caller's row, so after a save the same DsControl
			' can be sent through GuardarControl again and will take the update path.
			control.TblControl(0).idControl = idControl

			Return idControl
		End Function

		''' <summary>
		''' Overwrites every editable column of the row whose key matches idControl. The return
		''' value is the key already in the row, not the number of rows affected, so an id that
		''' matches nothing still comes back unchanged.
		''' </summary>
		Private Function ActualizarControl(ByVal control As DsControl, ByVal db As AccesoDatos.IDataBase) As Integer
			Dim sql As String = "UPDATE Control SET idEfectividadControl = @idEfectividadControl, idEmpresa = @idEmpresa, idClase = @idClase, descripcionControl = @descripcionControl, detalleControl = @detalleControl, idTipo = @idTipo, codigo = @codigo, idUsuario = @idUsuario WHERE idControl = @idControl "
			' Nine parameters: the key for the WHERE clause plus the eight columns that
			' InsertarControl also writes.
			Dim param(8) As AccesoDatos.CmdParameter

			param(0) = New AccesoDatos.CmdParameter("@idControl", control.TblControl(0).idControl)
			param(1) = New AccesoDatos.CmdParameter("@idEfectividadControl", control.TblControl(0).idEfectividadControl)
			param(2) = New AccesoDatos.CmdParameter("@idEmpresa", control.TblControl(0).idEmpresa)
			param(3) = New AccesoDatos.CmdParameter("@idClase", control.TblControl(0).idClase)
			param(4) = New AccesoDatos.CmdParameter("@descripcionControl", control.TblControl(0).descripcionControl)
			param(5) = New AccesoDatos.CmdParameter("@detalleControl", control.TblControl(0).detalleControl)
			param(6) = New AccesoDatos.CmdParameter("@idTipo", control.TblControl(0).idTipo)
			param(7) = New AccesoDatos.CmdParameter("@codigo", control.TblControl(0).codigo)
            param(8) = New AccesoDatos.CmdParameter("@idUsuario", control.TblControl(0).idUsuario)

			db.ExecuteCommand(sql, CommandType.Text, param)


			Return control.TblControl(0).idControl
		End Function


		''' <summary>
		''' The implicit inner joins mean a control is returned only when its type and its class
		''' both have a matching TipoControl/ClaseControl row and a DescripcionModificada row. If
		''' any link is missing, the result is empty rather than a row with null names.
		''' </summary>
		Public Function ConsultarControlPoridControl(ByVal idControl As Integer) As DsControl Implements IDaoControl.ConsultarControlPoridControl
			Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
			' DescripcionModificada is joined twice under different aliases, dmcc for the class
			' text and dmtc for the type text. Each alias resolves its own description, and the
			' two are exposed as nombreClase and nombreTipo.
			Dim sql As String = "SELECT c.idControl, c.descripcionControl,c.detalleControl, c.idTipo, c.idClase, c.idEfectividadControl, " & _
				"dmcc.texto AS nombreClase, cc.valorClase, dmtc.texto AS nombreTipo " & _
				"FROM Control c, DescripcionModificada dmcc, DescripcionModificada dmtc, ClaseControl cc, TipoControl tc " & _
				"WHERE c.idControl = @idControl " & _
				"AND c.idTipo = tc.idTipo " & _
				"AND tc.idDescripcion = dmtc.idDescripcion " & _
				"AND c.idClase = cc.idClase " & _
				"AND cc.idDescripcion = dmcc.idDescripcion"
			Dim ds As DsControl = New DsControl
			Dim dSet As DataSet = New DataSet
			Dim param(0) As AccesoDatos.CmdParameter


			param(0) = New AccesoDatos.CmdParameter("@idControl", idControl)
			db.ExecuteQuery(dSet, sql, CommandType.Text, param)
			ds.TblControl.Merge(dSet.Tables(0))
			Return ds
		End Function

		''' <summary>
		''' Returns every Control column for all controls of one class, with no joins, so rows carry
		''' ids but no display names.
		''' </summary>
		Public Function ConsultarControlPoridClase(ByVal idClase As Integer) As DsControl Implements IDaoControl.ConsultarControlPoridClase
			Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
			Dim sql As String = "SELECT * FROM Control WHERE idClase = @idClase "
			Dim ds As DsControl = New DsControl
			Dim dSet As DataSet = New DataSet
			Dim param(0) As AccesoDatos.CmdParameter


			param(0) = New AccesoDatos.CmdParameter("@idClase", idClase)
			db.ExecuteQuery(dSet, sql, CommandType.Text, param)
			ds.TblControl.Merge(dSet.Tables(0))
			Return ds
		End Function

		Public Function ConsultarControlPoridEfectividadControl(ByVal idEfectividadControl As Integer) As DsControl Implements IDaoControl.ConsultarControlPoridEfectividadControl
			Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
			Dim sql As String = "SELECT * FROM Control WHERE idEfectividadControl = @idEfectividadControl "
			Dim ds As DsControl = New DsControl
			Dim dSet As DataSet = New DataSet
			Dim param(0) As AccesoDatos.CmdParameter

			param(0) = New AccesoDatos.CmdParameter("@idEfectividadControl", idEfectividadControl)
			db.ExecuteQuery(dSet, sql, CommandType.Text, param)
			ds.TblControl.Merge(dSet.Tables(0))
			Return ds
		End Function

		''' <summary>
		''' Adds the company name plus the type, class and effectiveness texts, each through its own
		''' DescripcionModificada alias. A control lacking any of these links is left out. Rows are
		''' ordered by idControl.
		''' </summary>
		Public Function ConsultarControlPoridEmpresa(ByVal idEmpresa As Integer) As DsControl Implements IDaoControl.ConsultarControlPoridEmpresa
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT e.nombreEmpresa,c.*, dmtc.texto AS nombreTipo,dmcc.texto AS nombreClase,dmec.texto AS nombreEfectividad " & _
            "FROM Control c,Empresa e, TipoControl tc, DescripcionModificada dmtc, ClaseControl cc, DescripcionModificada dmcc, EfectividadControl ec, DescripcionModificada dmec " & _
            "WHERE c.idEmpresa = @idEmpresa " & _
            "AND e.idEmpresa = c.idEmpresa " & _
                "AND tc.idTipo = c.idTipo AND dmtc.idDescripcion = tc.idDescripcion " & _
                "AND cc.idClase = c.idClase AND dmcc.idDescripcion = cc.idDescripcion " & _
                "AND ec.idEfectividadControl = c.idEfectividadControl AND dmec.idDescripcion = ec.idDescripcion " & _
                "ORDER BY c.idControl"
            Dim ds As DsControl = New DsControl
			Dim dSet As DataSet = New DataSet
			Dim param(0) As AccesoDatos.CmdParameter


			param(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)
			db.ExecuteQuery(dSet, sql, CommandType.Text, param)
			ds.TblControl.Merge(dSet.Tables(0))
			Return ds
		End Function

        ''' <summary>
        ''' Substring search within one company. The text is wrapped in % on both sides, so "acc"
        ''' matches "Control de acceso". Any % or _ inside the text still acts as a LIKE wildcard. A
        ''' Nothing descripcion concatenates as empty, giving "%%", which matches every non-null
        ''' description.
        ''' </summary>
        Public Function ConsultarControlPordescripcionControlAndidEmpresa(
            ByVal idEmpresa As Integer, ByVal descripcion As String) As DsControl Implements IDaoControl.ConsultarControlPordescripcionControlAndidEmpresa
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM Control" & _
                                " WHERE idEmpresa = @idEmpresa " & _
                                " AND descripcionControl like @descripcion"
            Dim ds As DsControl = New DsControl
            Dim dSet As DataSet = New DataSet
            Dim param(1) As AccesoDatos.CmdParameter

            param(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New AccesoDatos.CmdParameter("@descripcion", "%" + descripcion + "%")

            db.ExecuteQuery(dSet, sql, CommandType.Text, param)
            ds.TblControl.Merge(dSet.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Exact-equality counterpart of the LIKE search above. It returns only controls of that
        ''' company whose description equals the text, so an empty result means the name is not yet
        ''' used there.
        ''' </summary>
        Public Function ConsultarControlPordescripcionControlAndidEmpresaValidarNombre(
           ByVal idEmpresa As Integer, ByVal descripcion As String) As DsControl Implements IDaoControl.ConsultarControlPordescripcionControlAndidEmpresaValidarNombre
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM Control" & _
                                " WHERE idEmpresa = @idEmpresa " & _
                                " AND descripcionControl = @descripcion"
            Dim ds As DsControl = New DsControl
            Dim dSet As DataSet = New DataSet
            Dim param(1) As AccesoDatos.CmdParameter

            param(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New AccesoDatos.CmdParameter("@descripcion", descripcion)

            db.ExecuteQuery(dSet, sql, CommandType.Text, param)
            ds.TblControl.Merge(dSet.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Exact match on codigo within one company. A non-empty result means that company already
        ''' holds a control with that code.
        ''' </summary>
        Public Function ConsultarControlPorcodigoAndidEmpresa(
            ByVal idEmpresa As Integer, ByVal codigo As String) As DsControl Implements IDaoControl.ConsultarControlPorcodigoAndidEmpresa
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM Control" & _
                                " WHERE idEmpresa = @idEmpresa " & _
                                " AND codigo = @codigo"
            Dim ds As DsControl = New DsControl
            Dim dSet As DataSet = New DataSet
            Dim param(1) As AccesoDatos.CmdParameter

            param(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New AccesoDatos.CmdParameter("@codigo", codigo)

            db.ExecuteQuery(dSet, sql, CommandType.Text, param)
            ds.TblControl.Merge(dSet.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Returns the control only when it also belongs to the given company, so a mismatched id
        ''' and company give an empty set. The parameters are bound by name, so their order in the
        ''' array does not matter.
        ''' </summary>
        Public Function ConsultarControlPoridControlAndPoridEmpresa(
            ByVal idControl As Integer, ByVal idEmpresa As Integer) As DsControl Implements IDaoControl.ConsultarControlPoridControlAndPoridEmpresa
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM Control" & _
                                " WHERE idControl = @idControl " & _
                                " AND idEmpresa = @idEmpresa"
            Dim ds As DsControl = New DsControl
            Dim dSet As DataSet = New DataSet
            Dim param(1) As AccesoDatos.CmdParameter

            param(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New AccesoDatos.CmdParameter("@idControl", idControl)

            db.ExecuteQuery(dSet, sql, CommandType.Text, param)
            ds.TblControl.Merge(dSet.Tables(0))
            Return ds
        End Function

		''' <summary>
		''' Deletes the row through the caller's connection. Rows in EstudioControl and
		''' AmenazaControl that point at the control can be counted first with
		''' ContarControlEnEstudio and ContarControlEnAmenazaControl.
		''' </summary>
		Public Sub EliminarControl(ByVal id As Integer, ByVal db As AccesoDatos.IDataBase) Implements IDaoControl.EliminarControl
			Dim sql As String = "DELETE FROM Control WHERE idControl = @idControl"
			Dim param(0) As AccesoDatos.CmdParameter
			param(0) = New AccesoDatos.CmdParameter("@idControl", id)
			db.ExecuteCommand(sql, CommandType.Text, param)

		End Sub

		''' <summary>
		''' Counts the EstudioControl rows that reference the control. Zero means no such references
		''' exist.
		''' </summary>
		Public Function ContarControlEnEstudio(ByVal id As Integer) As Integer Implements IDaoControl.ContarControlEnEstudio
			Dim db As AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)
			Dim sql As String = "SELECT COUNT(*) FROM EstudioControl WHERE idControl = @idControl"
			Dim param(0) As Com.Alvozo.AccesoDatos.CmdParameter
			param(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idControl", id)

			Dim resultado As Integer = db.ExecuteScalar(sql, CommandType.Text, param)
			Return resultado
        End Function

        ''' <summary>
        ''' Same joins as ConsultarControlPoridControl, but it runs on the caller's connection. It
        ''' also returns idEmpresa and omits idEfectividadControl.
        ''' </summary>
        Public Function ConsultarControlPoridControlconDb(ByVal idControl As Integer, ByVal db As AccesoDatos.IDataBase) As DsControl Implements IDaoControl.ConsultarControlPoridControlconDb
            Dim sql As String = "SELECT c.idControl, c.descripcionControl,c.detalleControl, dmcc.texto AS nombreClase, cc.valorClase, c.idClase, c.idTipo, dmtc.texto AS nombreTipo, c.idEmpresa " & _
              "FROM Control c, DescripcionModificada dmcc, DescripcionModificada dmtc, ClaseControl cc, TipoControl tc " & _
              "WHERE c.idControl = @idControl " & _
              "AND c.idTipo = tc.idTipo " & _
              "AND tc.idDescripcion = dmtc.idDescripcion " & _
              "AND c.idClase = cc.idClase " & _
              "AND cc.idDescripcion = dmcc.idDescripcion"
            Dim ds As DsControl = New DsControl
            Dim dSet As DataSet = New DataSet
            Dim param(0) As AccesoDatos.CmdParameter


            param(0) = New AccesoDatos.CmdParameter("@idControl", idControl)
            db.ExecuteQuery(dSet, sql, CommandType.Text, param)
            ds.TblControl.Merge(dSet.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Changes only idUsuario on the row and leaves the rest of the control untouched. It uses
        ''' its own located connection, not a caller-supplied one.
        ''' </summary>
        Public Sub ActualizarUsuarioParaEliminacionDeControl(ByVal id As Integer, ByVal idUsuario As Integer) Implements IDaoControl.ActualizarUsuarioParaEliminacionDeControl
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "UPDATE Control SET idUsuario = @idUsuario WHERE idControl = @idControl "
            Dim param(1) As AccesoDatos.CmdParameter

            param(0) = New AccesoDatos.CmdParameter("@idControl", id)
            param(1) = New AccesoDatos.CmdParameter("@idUsuario", idUsuario)

            db.ExecuteCommand(sql, CommandType.Text, param)
        End Sub

        ''' <summary>
        ''' Counts the AmenazaControl rows that reference the control, parallel to
        ''' ContarControlEnEstudio.
        ''' </summary>
        Public Function ContarControlEnAmenazaControl(ByVal id As Integer) As Integer Implements IDaoControl.ContarControlEnAmenazaControl
            Dim db As AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT COUNT(*) FROM AmenazaControl WHERE idControl = @idControl"
            Dim param(0) As Com.Alvozo.AccesoDatos.CmdParameter
            param(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idControl", id)

            Dim resultado As Integer = db.ExecuteScalar(sql, CommandType.Text, param)
            Return resultado
        End Function
    End Class
End Namespace
