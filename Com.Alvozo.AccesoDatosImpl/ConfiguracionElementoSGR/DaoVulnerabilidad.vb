' Reads and writes Vulnerabilidad rows through the typed DsVulnerabilidad dataset, mostly scoped
' to one company. GuardarVulnerabilidad looks at the first row of TblVulnerabilidad and hands it
' to the private insert or update method; both send empty detalle and codigo text as database
' NULL. The save and delete methods use an IDataBase supplied by the caller. Each query gets its
' own from LocalizadorAccesoDatos, fills a plain DataSet and merges the first table into
' TblVulnerabilidad. A count over EstudioAmenazaVulnerabilidad reports how many rows there refer
' to a vulnerability.
Imports System.Data.SqlClient
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Namespace ConfiguracionElementoSGR
    Public Class DaoVulnerabilidad
        Implements IDaoVulnerabilidad
        ''' <summary>
        ''' Returns every vulnerability of one company. An unknown company gives an empty table, not
        ''' Nothing.
        ''' </summary>
        Public Function ConsultarVulnerabilidadesPoridEmpresa(ByVal idEmpresa As Integer) As DsVulnerabilidad Implements IDaoVulnerabilidad.ConsultarVulnerabilidadesPoridEmpresa
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM Vulnerabilidad WHERE idEmpresa = @idEmpresa"

            Dim ds As New DsVulnerabilidad
            Dim dsAu As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(dsAu, sql, CommandType.Text, parameters)
            ds.TblVulnerabilidad.Merge(dsAu.Tables(0))
            Return ds
        End Function
        Public Function ConsultarVulnerabilidadPoridEmpresaAnddescripcionVulnerabilidad(ByVal idEmpresa As Integer, ByVal descripcionVulnerabilidad As String) As DsVulnerabilidad Implements IDaoVulnerabilidad.ConsultarVulnerabilidadPoridEmpresaAnddescripcionVulnerabilidad
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM Vulnerabilidad " & _
                                    "WHERE idEmpresa = @idEmpresa  AND descripcionVulnerabilidad like @descripcionVulnerabilidad "

            Dim ds As New DsVulnerabilidad
            Dim dsAu As New DataSet
            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            ' Wrapping the text in % turns this into a contains search, so 'fuga' matches 'Riesgo
            ' de fuga'. An empty string becomes '%%' and matches every row of the company whose
            ' description is not NULL. Any % or _ in the input also act as wildcards.
            parameters(1) = New CmdParameter("@descripcionVulnerabilidad", "%" & descripcionVulnerabilidad & "%")
            db.ExecuteQuery(dsAu, sql, CommandType.Text, parameters)
            ds.TblVulnerabilidad.Merge(dsAu.Tables(0))
            Return ds
        End Function
        ''' <summary>
        ''' Unlike the LIKE search above, this compares the whole description with =, so only an
        ''' identical description within the company is returned.
        ''' </summary>
        Public Function ConsultarVulnerabilidadPoridEmpresaAnddescripcionVulnerabilidadValidarNombre(ByVal idEmpresa As Integer, ByVal descripcionVulnerabilidad As String) As DsVulnerabilidad Implements IDaoVulnerabilidad.ConsultarVulnerabilidadPoridEmpresaAnddescripcionVulnerabilidadValidarNombre
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM Vulnerabilidad " & _
                                    "WHERE idEmpresa = @idEmpresa  AND descripcionVulnerabilidad = @descripcionVulnerabilidad "

            Dim ds As New DsVulnerabilidad
            Dim dsAu As New DataSet
            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parameters(1) = New CmdParameter("@descripcionVulnerabilidad", descripcionVulnerabilidad)
            db.ExecuteQuery(dsAu, sql, CommandType.Text, parameters)
            ds.TblVulnerabilidad.Merge(dsAu.Tables(0))
            Return ds
        End Function
        ''' <summary>
        ''' Returns the DsVulnerabilidad typed as Object, so callers must cast it back. Because both
        ''' ids are required, a vulnerability that exists under another company gives an empty
        ''' table.
        ''' </summary>
        Public Function ConsultarVulnerabilidadPoridVulnerabilidadAndPoridEmpresa(ByVal idVulnerabilidad As Integer, ByVal idEmpresa As Integer) As Object Implements IDaoVulnerabilidad.ConsultarVulnerabilidadPoridVulnerabilidadAndPoridEmpresa
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM Vulnerabilidad  " & _
                                 "WHERE idVulnerabilidad = @idVulnerabilidad AND idEmpresa = @idEmpresa "

            Dim ds As New DsVulnerabilidad
            Dim dsAu As New DataSet
            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idVulnerabilidad", idVulnerabilidad)
            parameters(1) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(dsAu, sql, CommandType.Text, parameters)
            ds.TblVulnerabilidad.Merge(dsAu.Tables(0))
            Return ds
        End Function
        ''' <summary>
        ''' Counts the rows of EstudioAmenazaVulnerabilidad that point at the given vulnerability; a
        ''' result above 0 means it is still referenced there.
        ''' </summary>
        Public Function ContarVulnerabilidadEnEstudioAmenazaVulnerabilidad(ByVal id As Integer) As Integer Implements IDaoVulnerabilidad.ContarVulnerabilidadEnEstudioAmenazaVulnerabilidad
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT COUNT(*) FROM EstudioAmenazaVulnerabilidad WHERE idVulnerabilidad = @idVulnerabilidad"
            Dim paramters(0) As CmdParameter
            paramters(0) = New CmdParameter("@idVulnerabilidad", id)
            ' COUNT(*) always returns one row, so ExecuteScalar yields a number and the cast gives
            ' 0 when nothing matches.
            Dim total As Integer = CType(db.ExecuteScalar(sql, CommandType.Text, paramters), Integer)
            Return total
        End Function
        ''' <summary>
        ''' Looks up by id alone, across all companies, unlike
        ''' ConsultarVulnerabilidadPoridVulnerabilidadAndPoridEmpresa, which also requires the
        ''' company.
        ''' </summary>
        Public Function ConsultarVulnerabilidadPoridVulnerabilidad(ByVal idVulnerabilidad As Integer) As DsVulnerabilidad Implements IDaoVulnerabilidad.ConsultarVulnerabilidadPoridVulnerabilidad
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM Vulnerabilidad  WHERE idVulnerabilidad = @idVulnerabilidad "

            Dim ds As New DsVulnerabilidad
            Dim dsAu As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idVulnerabilidad", idVulnerabilidad)
            db.ExecuteQuery(dsAu, sql, CommandType.Text, parameters)
            ds.TblVulnerabilidad.Merge(dsAu.Tables(0))
            Return ds
        End Function
        ''' <summary>
        ''' Empty codes are stored as NULL by the save methods, and NULL never equals a parameter.
        ''' So a search with codigo = "" finds none of those rows.
        ''' </summary>
        Public Function ConsultarVulnerabilidadPoridEmpresaAndcodigo(ByVal idEmpresa As Integer, ByVal codigo As String) As DsVulnerabilidad Implements IDaoVulnerabilidad.ConsultarVulnerabilidadPoridEmpresaAndcodigo
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM Vulnerabilidad " & _
                                    "WHERE idEmpresa = @idEmpresa  AND codigo = @codigo "

            Dim ds As New DsVulnerabilidad
            Dim dsAu As New DataSet
            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parameters(1) = New CmdParameter("@codigo", codigo)
            db.ExecuteQuery(dsAu, sql, CommandType.Text, parameters)
            ds.TblVulnerabilidad.Merge(dsAu.Tables(0))
            Return ds
        End Function
        ''' <summary>
        ''' Sends row 0 on by its id: a null id, or one of 0 or less, inserts, and any positive id
        ''' updates. The table must hold at least one row, and rows after the first are ignored.
        ''' Both paths return the id of the saved record.
        ''' </summary>
        Public Function GuardarVulnerabilidad(ByVal vulnerabilidad As DsVulnerabilidad, ByVal db As IDataBase) As Integer Implements IDaoVulnerabilidad.GuardarVulnerabilidad
            If Not vulnerabilidad.TblVulnerabilidad.Item(0).IsidVulnerabilidadNull Then
                If vulnerabilidad.TblVulnerabilidad.Item(0).idVulnerabilidad > 0 Then
                    Return ActualizarVulnerabilidad(vulnerabilidad, db)
                Else
                    Return InsertarVulnerabilidad(vulnerabilidad, db)
                End If
            Else
                Return InsertarVulnerabilidad(vulnerabilidad, db)
            End If
        End Function
        Private Function InsertarVulnerabilidad(ByVal vulnerabilidad As DsVulnerabilidad, ByVal db As IDataBase) As Integer
            Dim sql As String = "INSERT INTO Vulnerabilidad (" & _
                                                "	descripcionVulnerabilidad," & _
                                              "	detalleVulnerabilidad," & _
                                              "	idEmpresa," & _
                                              "	codigo) " & _
                                   "VALUES(" & _
                                              "	@descripcionVulnerabilidad," & _
                                              "	@detalleVulnerabilidad," & _
                                              "	@idEmpresa," & _
                                              "	@codigo); " & _
                                              "SELECT SCOPE_IDENTITY(); "

            ' The four slots are filled in a different order from the SQL column list; the two If
            ' blocks below set slots 2 and 3, so every slot is assigned before the call.
            Dim parameters(3) As CmdParameter
            parameters(0) = New CmdParameter("@descripcionVulnerabilidad", vulnerabilidad.TblVulnerabilidad(0).descripcionVulnerabilidad)
            parameters(1) = New CmdParameter("@idEmpresa", vulnerabilidad.TblVulnerabilidad(0).idEmpresa)

            ' An empty detail is sent as DBNull, so the column stores NULL instead of an empty
            ' string. The update path applies the same rule, so the stored form is the same
            ' whichever path saved the record.
            If vulnerabilidad.TblVulnerabilidad(0).detalleVulnerabilidad = "" Then
                parameters(2) = New CmdParameter("@detalleVulnerabilidad", DBNull.Value)
            Else
                parameters(2) = New CmdParameter("@detalleVulnerabilidad", vulnerabilidad.TblVulnerabilidad(0).detalleVulnerabilidad)
            End If

            If vulnerabilidad.TblVulnerabilidad(0).codigo = "" Then
                parameters(3) = New CmdParameter("@codigo", DBNull.Value)
            Else
                parameters(3) = New CmdParameter("@codigo", vulnerabilidad.TblVulnerabilidad(0).codigo)
            End If


            ' SCOPE_IDENTITY comes back as a decimal and CType converts it to Integer. The new id
            ' is copied into the row so the next save of this dataset becomes an update.
            Dim id As Integer = CType(db.ExecuteScalar(sql, CommandType.Text, parameters), Integer)
            vulnerabilidad.TblVulnerabilidad(0).idVulnerabilidad = id
            Return id
        End Function
        ''' <summary>
        ''' Rewrites description, detail, company and code for the record with this id. Since
        ''' idEmpresa is in the SET list, a save can move the record to another company.
        ''' </summary>
        Private Function ActualizarVulnerabilidad(ByVal vulnerabilidad As DsVulnerabilidad, ByVal db As IDataBase) As Integer
            Dim sql As String = "UPDATE Vulnerabilidad " & _
                                    "SET descripcionVulnerabilidad = @descripcionVulnerabilidad, " & _
                                    "detalleVulnerabilidad = @detalleVulnerabilidad, " & _
                                    "idEmpresa = @idEmpresa, " & _
                                    "codigo = @codigo " & _
                                    "WHERE idVulnerabilidad = @idVulnerabilidad"

            Dim paramters(4) As CmdParameter
            paramters(0) = New CmdParameter("@idVulnerabilidad", vulnerabilidad.TblVulnerabilidad(0).idVulnerabilidad)
            paramters(1) = New CmdParameter("@descripcionVulnerabilidad", vulnerabilidad.TblVulnerabilidad(0).descripcionVulnerabilidad)
            paramters(2) = New CmdParameter("@idEmpresa", vulnerabilidad.TblVulnerabilidad(0).idEmpresa)

            If vulnerabilidad.TblVulnerabilidad(0).detalleVulnerabilidad = "" Then
                paramters(3) = New CmdParameter("@detalleVulnerabilidad", DBNull.Value)
            Else
                paramters(3) = New CmdParameter("@detalleVulnerabilidad", vulnerabilidad.TblVulnerabilidad(0).detalleVulnerabilidad)
            End If

            ' Clearing the code to an empty string stores NULL, which takes the record out of
            ' lookups by code.
            If vulnerabilidad.TblVulnerabilidad(0).codigo = "" Then
                paramters(4) = New CmdParameter("@codigo", DBNull.Value)
            Else
                paramters(4) = New CmdParameter("@codigo", vulnerabilidad.TblVulnerabilidad(0).codigo)
            End If

            ' The affected row count is not read, so an id that matches nothing returns normally
            ' with that same id.
            db.ExecuteCommand(sql, CommandType.Text, paramters)
            Return vulnerabilidad.TblVulnerabilidad.Item(0).idVulnerabilidad
        End Function
        ''' <summary>
        ''' Deletes one vulnerability using the caller's database object.
        ''' ContarVulnerabilidadEnEstudioAmenazaVulnerabilidad gives the number of rows that refer
        ''' to this id, and can be checked before calling this.
        ''' </summary>
        Public Sub EliminarVulnerabilidad(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoVulnerabilidad.EliminarVulnerabilidad
            Dim sql As String = "DELETE FROM Vulnerabilidad WHERE idVulnerabilidad = @idVulnerabilidad"
            Dim paramters(0) As CmdParameter
            paramters(0) = New CmdParameter("@idVulnerabilidad", id)
            db.ExecuteCommand(sql, CommandType.Text, paramters)
        End Sub
    End Class
End Namespace
