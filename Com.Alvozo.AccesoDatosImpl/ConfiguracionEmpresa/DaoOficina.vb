' Data access for the Oficina table. It saves an office, choosing insert or update from its id,
' and deletes one by id. It counts the office's references in EstudioOficina and runs several
' lookups by area, zone, name, code or id. Every lookup fills an untyped DataSet and then merges
' its first table into the typed DsOficina.TblOficina, so the columns each query returns decide
' which typed columns get values. GuardarOficina, EliminarOficina and
' ConsultarExistenciaDeOficinaFicticiaPorIdArea run on the IDataBase the caller passes in; the
' rest get their own from LocalizadorAccesoDatos. On write, a zone of 0 and an empty codigo are
' stored as NULL, and several reads turn a NULL zone back into 0 with ISNULL.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa

Namespace ConfiguracionEmpresa
    Public Class DaoOficina
        Implements IDaoOficina

#Region "Funciones Públicas"

#Region "Modificar"

        ''' <summary>
        ''' Looks only at row 0 of TblOficina, so the dataset must hold at least one row, and any
        ''' further rows are ignored. A null or non-positive idOficina means a new office. For
        ''' example, idOficina 0 goes to InsertarOficina and returns the new identity, while
        ''' idOficina 15 goes to ActualizarOficina and returns 15.
        ''' </summary>
        Public Function GuardarOficina(ByVal oficina As DsOficina, ByVal db As IDataBase) As Integer Implements IDaoOficina.GuardarOficina

            If Not oficina.TblOficina(0).IsidOficinaNull Then
                If oficina.TblOficina(0).idOficina > 0 Then
                    Return ActualizarOficina(oficina, db)
                Else
                    Return InsertarOficina(oficina, db)
                End If
            Else
                Return InsertarOficina(oficina, db)
            End If

        End Function

#End Region

#Region "Eliminar"


        ''' <summary>
        ''' Deletes by id on the caller's database object and does not look at EstudioOficina.
        ''' ContarOficinaEnEstudioOficina returns that reference count, which a caller can check
        ''' before calling this.
        ''' </summary>
        Public Sub EliminarOficina(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoOficina.EliminarOficina
            Dim comando = "DELETE FROM Oficina WHERE idOficina = @idOficina"

            Dim parms(0) As CmdParameter
            parms(0) = New CmdParameter("@idOficina", id)

            db.ExecuteCommand(comando, CommandType.Text, parms)

        End Sub

        ''' <summary>
        ''' Counts the EstudioOficina rows that reference this office, where 0 means none. It
        ''' queries through the locator's database object, not a caller's.
        ''' </summary>
        Public Function ContarOficinaEnEstudioOficina(ByVal id As Integer) As Integer Implements IDaoOficina.ContarOficinaEnEstudioOficina

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim comando = "SELECT COUNT(*) FROM EstudioOficina WHERE idOficina = @idOficina"

            Dim parms(0) As CmdParameter
            parms(0) = New CmdParameter("@idOficina", id)

            Dim cantidadTotalDeOficinas = CType(db.ExecuteScalar(comando, CommandType.Text, parms), Integer)

            Return cantidadTotalDeOficinas

        End Function

#End Region

#Region "Consultar"

        Public Function ConsultarOficinaPoridZonaAndidAreaAndnombreOficina(ByVal IdZona As Integer, ByVal idArea As Integer, ByVal nombreOficina As String) _
        As DsOficina Implements IDaoOficina.ConsultarOficinaPoridZonaAndidAreaAndnombreOficina

            'consulta para para validar si la zona geografica tiene oficina con el mismo nombre 

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' When @idZona is NULL, the "@idZona IS NULL" branch is true for every row, which
            ' drops the zone filter. The name must match exactly, not with LIKE.
            Dim comando = "SELECT * FROM Oficina WHERE (idZona = @idZona OR @idZona IS NULL) AND idArea = @idArea AND nombreOficina = @nombreOficina"


            Dim ds As New DsOficina
            Dim ds2 As New DataSet


            Dim paramOficina(2) As CmdParameter
            ' A zone of 0 means no zone. For example, IdZona 0, idArea 3 and the name "Centro"
            ' match every office named Centro in area 3, whatever its zone.
            If IdZona = 0 Then
                paramOficina(0) = New CmdParameter("@idZona", DBNull.Value)
            Else
                paramOficina(0) = New CmdParameter("@idZona", IdZona)
            End If
            paramOficina(1) = New CmdParameter("@idArea", idArea)
            paramOficina(2) = New CmdParameter("@nombreOficina", nombreOficina)


            db.ExecuteQuery(ds2, comando, CommandType.Text, paramOficina)

            ' Merge copies the rows of the untyped result into the typed table, matching columns
            ' by name. An empty result gives an empty TblOficina, not Nothing.
            ds.TblOficina.Merge(ds2.Tables(0))

            Return ds

        End Function

        ''' <summary>
        ''' Finds offices in the area whose codigo is exactly the given value, so a non-empty result
        ''' means the code is already used there.
        ''' </summary>
        Public Function ConsultarOficinaPoridAreaAndCodigo(ByVal idArea As Integer, ByVal codigo As String) _
        As DsOficina Implements IDaoOficina.ConsultarOficinaPoridAreaAndCodigo

            'consulta para para validar si la oficina ya ha sido creada para el area definida

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim comando = "SELECT * FROM Oficina WHERE idArea = @idArea  AND codigo = @codigo "

            Dim ds As New DsOficina
            Dim ds2 As New DataSet
            Dim paramOficina(1) As CmdParameter

            paramOficina(0) = New CmdParameter("@idArea", idArea)
            paramOficina(1) = New CmdParameter("@codigo", codigo)

            db.ExecuteQuery(ds2, comando, CommandType.Text, paramOficina)

            ds.TblOficina.Merge(ds2.Tables(0))

            Return ds

        End Function

        Public Function ConsultarOficinaPoridOficina(ByVal idOficina As Integer) As DsOficina Implements IDaoOficina.ConsultarOficinaPoridOficina

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' ISNULL returns a missing zone as idZona 0 and nombreZona '', the same 0 convention
            ' the insert and update use for a NULL zone. The LEFT JOIN keeps offices that have no
            ' zone.
            Dim comando = "SELECT o.idOficina, o.idArea,ISNULL(o.idZona,0) AS  idZona, o.nombreOficina, o.descripcionOficina, o.codigo, o.creadaPorUsuario, ISNULL(z.nombreZona,'') AS  nombreZona FROM Oficina o  LEFT OUTER JOIN ZonaGeografica z ON z.idZona = o.idZona WHERE o.idOficina =@idOficina"

            Dim ds As New DsOficina
            Dim ds2 As New DataSet

            Dim paramOficina(0) As CmdParameter
            paramOficina(0) = New CmdParameter("@idOficina", idOficina)

            db.ExecuteQuery(ds2, comando, CommandType.Text, paramOficina)

            ds.TblOficina.Merge(ds2.Tables(0))

            Return ds

        End Function
        Public Function ConsultarOficinasPoridArea(ByVal idArea As Integer) As DsOficina Implements IDaoOficina.ConsultarOficinasPoridArea

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Returns only offices with creadaPorUsuario = 1. The inner join to AreaOrganizacional
            ' adds nombreArea. Here idZona has no ISNULL, so a NULL zone reaches the typed row as
            ' null, not 0.
            Dim comando = "SELECT a.nombreArea, o.idArea ,o.idZona, o.idOficina, o.nombreOficina, o.descripcionOficina, o.creadaPorUsuario, ISNULL(z.nombreZona,'') AS  nombreZona, o.codigo FROM Oficina o LEFT OUTER JOIN ZonaGeografica z    ON z.idZona = o.idZona JOIN AreaOrganizacional a   ON a.idArea = o.idArea WHERE o.idArea = @idArea AND o.creadaPorUsuario=1 "

            Dim ds As New DsOficina
            Dim ds2 As New DataSet
            Dim paramOficina(0) As CmdParameter

            paramOficina(0) = New CmdParameter("@idArea", idArea)

            db.ExecuteQuery(ds2, comando, CommandType.Text, paramOficina)

            ds.TblOficina.Merge(ds2.Tables(0))

            Return ds

        End Function

        ''' <summary>
        ''' Works like ConsultarOficinasPoridArea, but with no creadaPorUsuario filter, so offices
        ''' flagged 0 are included too, and codigo is not selected.
        ''' </summary>
        Public Function ConsultarOficinasRealesYFicticiasPorIdArea(ByVal idArea As Integer) As DsOficina Implements IDaoOficina.ConsultarOficinasRealesYFicticiasPorIdArea

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim comando = "SELECT a.nombreArea, o.idArea ,o.idZona, o.idOficina, o.nombreOficina, o.descripcionOficina, o.creadaPorUsuario, ISNULL(z.nombreZona,'') AS  nombreZona FROM Oficina o LEFT OUTER JOIN ZonaGeografica z    ON z.idZona = o.idZona JOIN AreaOrganizacional a   ON a.idArea = o.idArea WHERE o.idArea = @idArea"

            Dim ds As New DsOficina
            Dim ds2 As New DataSet
            Dim paramOficina(0) As CmdParameter

            paramOficina(0) = New CmdParameter("@idArea", idArea)

            db.ExecuteQuery(ds2, comando, CommandType.Text, paramOficina)

            ds.TblOficina.Merge(ds2.Tables(0))

            Return ds

        End Function

        Public Function ConsultarOficinaPoridOficinaAndPoridArea(ByVal idOficina As Integer, ByVal idArea As Integer) As DsOficina Implements IDaoOficina.ConsultarOficinaPoridOficinaAndPoridArea

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Both the id and the area must match and the office must have creadaPorUsuario = 1.
            ' An id that exists under another area therefore gives an empty result.
            Dim comando = "SELECT o.idOficina, o.idArea ,ISNULL(o.idZona,0) AS  idZona, o.creadaPorUsuario, o.nombreOficina, o.descripcionOficina,  ISNULL(z.nombreZona,'') AS  nombreZona, o.codigo FROM Oficina o LEFT OUTER JOIN ZonaGeografica z    ON z.idZona = o.idZona WHERE o.idOficina = @idOficina and o.idArea = @idArea AND o.creadaPorUsuario=1"

            Dim ds As New DsOficina
            Dim ds2 As New DataSet
            Dim paramOficina(1) As CmdParameter

            paramOficina(0) = New CmdParameter("@idArea", idArea)
            paramOficina(1) = New CmdParameter("@idOficina", idOficina)

            db.ExecuteQuery(ds2, comando, CommandType.Text, paramOficina)

            ds.TblOficina.Merge(ds2.Tables(0))

            Return ds

        End Function

        Public Function ConsultarOficinaPornombreOficinaAndPoridArea(ByVal nombre As String, ByVal idArea As Integer) As DsOficina Implements IDaoOficina.ConsultarOficinaPornombreOficinaAndPoridArea

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim comando = "SELECT o.idArea ,ISNULL(o.idZona,0) AS  idZona, o.idOficina, o.nombreOficina, o.descripcionOficina, o.creadaPorUsuario, ISNULL(z.nombreZona,'') AS  nombreZona, o.codigo FROM Oficina o LEFT OUTER JOIN ZonaGeografica z    ON z.idZona = o.idZona WHERE o.nombreOficina like @nombreOficina and o.idArea = @idArea AND o.creadaPorUsuario=1"

            Dim ds As New DsOficina
            Dim ds2 As New DataSet
            Dim paramOficina(1) As CmdParameter

            ' Wraps the name in % for a substring match: "Nor" becomes "%Nor%" and matches "Norte"
            ' or "Sucursal Norte". Any % or _ typed in nombre also acts as a LIKE wildcard.
            paramOficina(0) = New CmdParameter("@nombreOficina", "%" & nombre & "%")
            paramOficina(1) = New CmdParameter("@idArea", idArea)

            db.ExecuteQuery(ds2, comando, CommandType.Text, paramOficina)

            ds.TblOficina.Merge(ds2.Tables(0))

            Return ds

        End Function

        ''' <summary>
        ''' Runs on the caller's database object and returns the area's offices with
        ''' creadaPorUsuario = 0. An empty TblOficina means the area has no such office.
        ''' </summary>
        Public Function ConsultarExistenciaDeOficinaFicticiaPorIdArea(ByVal idArea As Integer, ByVal db As IDataBase) As DsOficina Implements IDaoOficina.ConsultarExistenciaDeOficinaFicticiaPorIdArea

            Dim comando = "SELECT  o.idOficina,o.idArea, o.nombreoficina, o.descripcionOficina,o.creadaPorUsuario FROM Oficina o WHERE o.idArea = @idArea AND o.creadaPorUsuario =0"

            Dim ds As New DsOficina
            Dim ds2 As New DataSet
            Dim paramOficina(0) As CmdParameter

            paramOficina(0) = New CmdParameter("@idArea", idArea)

            db.ExecuteQuery(ds2, comando, CommandType.Text, paramOficina)
            ds.TblOficina.Merge(ds2.Tables(0))
            Return ds

        End Function


        Public Function ConsultarDatosOficinaAndArea(ByVal idOficina As Integer) As DsOficina Implements IDaoOficina.ConsultarDatosOficinaAndArea

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The comma join with o.idArea = ao.idArea acts as an inner join, adding idEmpresa and
            ' nombreArea from the office's area. An office whose area row is missing returns
            ' nothing.
            Dim comando = "SELECT ao.idEmpresa, ao.nombreArea, o.idArea, o.idOficina, o.nombreOficina FROM Oficina o, AreaOrganizacional ao WHERE o.idOficina = @idOficina AND o.idArea = ao.idArea"

            Dim ds As New DsOficina
            Dim ds2 As New DataSet

            Dim paramOficina(0) As CmdParameter
            paramOficina(0) = New CmdParameter("@idOficina", idOficina)

            db.ExecuteQuery(ds2, comando, CommandType.Text, paramOficina)

            ds.TblOficina.Merge(ds2.Tables(0))

            Return ds

        End Function

#End Region

#End Region

#Region "Funciones Privadas"

        Private Function InsertarOficina(ByVal oficina As DsOficina, ByVal db As IDataBase) As Integer

            ' The batch ends with SELECT SCOPE_IDENTITY(), so ExecuteScalar returns the identity
            ' generated by this insert.
            Dim comando = "INSERT INTO Oficina (	idArea,idZona, nombreOficina,	descripcionOficina, codigo, creadaPorUsuario) " & _
                          "VALUES(	@idArea, @idZona, @nombreOficina,	@descripcionOficina, @codigo,@creadaPorUsuario); SELECT SCOPE_IDENTITY();"


            Dim params(5) As CmdParameter
            ' A zone of 0 is stored as NULL.
            If oficina.TblOficina(0).idZona = 0 Then
                params(0) = New CmdParameter("@idZona", DBNull.Value)
            Else

                params(0) = New CmdParameter("@idZona", oficina.TblOficina(0).idZona)
            End If

            params(1) = New CmdParameter("@idArea", oficina.TblOficina(0).idArea)
            params(2) = New CmdParameter("@nombreOficina", oficina.TblOficina(0).nombreOficina)
            params(3) = New CmdParameter("@descripcionOficina", oficina.TblOficina(0).descripcionOficina)
            params(4) = New CmdParameter("@creadaPorUsuario", oficina.TblOficina(0).creadaPorUsuario)
            ' An empty codigo is stored as NULL, not as an empty string.
            If oficina.TblOficina(0).codigo = "" Then
                params(5) = New CmdParameter("@codigo", DBNull.Value)
            Else
                params(5) = New CmdParameter("@codigo", oficina.TblOficina(0).codigo)
            End If

            ' The scalar identity is converted to Integer and written back into row 0. The
            ' caller's dataset then carries the new id, and a later GuardarOficina on it will
            ' update instead of inserting again.
            Dim idOficina = CType(db.ExecuteScalar(comando, CommandType.Text, params), Integer)
            oficina.TblOficina(0).idOficina = idOficina

            Return idOficina

        End Function
        ''' <summary>
        ''' Overwrites every editable column of the row whose idOficina matches, applying the same
        ''' NULL mappings as the insert. It returns the id it already had, without checking how many
        ''' rows changed.
        ''' </summary>
        Private Function ActualizarOficina(ByVal oficina As DsOficina, ByVal db As IDataBase) As Integer

            Dim comando = "UPDATE Oficina SET idArea = @idArea, idZona = @idZona, nombreOficina = @nombreOficina, descripcionOficina = @descripcionOficina, codigo = @codigo, creadaPorUsuario = @creadaPorUsuario WHERE idOficina = @idOficina"

            Dim params(6) As CmdParameter
            If oficina.TblOficina(0).idZona = 0 Then
                params(0) = New CmdParameter("@idZona", DBNull.Value)
            Else
                params(0) = New CmdParameter("@idZona", oficina.TblOficina(0).idZona)
            End If

            params(1) = New CmdParameter("@idArea", oficina.TblOficina(0).idArea)
            params(2) = New CmdParameter("@nombreOficina", oficina.TblOficina(0).nombreOficina)
            params(3) = New CmdParameter("@descripcionOficina", oficina.TblOficina(0).descripcionOficina)
            params(4) = New CmdParameter("@creadaPorUsuario", oficina.TblOficina(0).creadaPorUsuario)
            If oficina.TblOficina(0).codigo = "" Then
                params(5) = New CmdParameter("@codigo", DBNull.Value)
            Else
                params(5) = New CmdParameter("@codigo", oficina.TblOficina(0).codigo)
            End If

            ' idOficina is the last parameter and is used only in the WHERE clause, not in SET.
            params(6) = New CmdParameter("@idOficina", oficina.TblOficina(0).idOficina)

            db.ExecuteCommand(comando, CommandType.Text, params)

            Return oficina.TblOficina(0).idOficina

        End Function

#End Region

    End Class
End Namespace
