' Reads and writes area types in the TipoArea table and the link from AreaOrganizacional rows to
' those types, returning results in typed DataSets. Each query method gets an IDataBase from
' LocalizadorAccesoDatos, runs parameterised SQL into a plain DataSet, and merges that DataSet's
' first table into the typed table it returns. Write methods use the IDataBase the caller passes
' instead, so the caller chooses which connection they share. GuardarTipoArea sends the first row
' of a DsTipoArea to InsertarTipoArea or ActualizarTipoArea, depending on its idTipoArea.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio


Namespace PlanContinuidadNegocio
    ''' <summary>
    ''' Holds no state between calls, so each method builds its own SQL, parameters and result
    ''' objects.
    ''' </summary>
    Public Class DaoTipoDeArea
        Implements IDaoTipoDeArea

        ''' <summary>
        ''' Returns every area type of one company. A company with no types gives an empty
        ''' TblTipoArea, not an error.
        ''' </summary>
        Public Function ConsultarTiposDeAreaPorEmpresa(ByVal idEmpresa As Integer) As DsTipoArea Implements IDaoTipoDeArea.ConsultarTiposDeAreaPorEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM TipoArea WHERE idEmpresa = @idEmpresa "

            Dim ds As DsTipoArea = New DsTipoArea()
            Dim datosTemporales As DataSet = New DataSet()
            Dim param(0) As CmdParameter

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            ' ExecuteQuery fills the untyped DataSet first. Merge then copies the rows of its
            ' first table into the typed table, matching columns by name.
            db.ExecuteQuery(datosTemporales, sql, CommandType.Text, param)
            ds.TblTipoArea.Merge(datosTemporales.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Filters by company and id together, so an id that belongs to another company returns no
        ''' row. ConsultarTipoDeAreaPorId, by contrast, ignores the company.
        ''' </summary>
        Public Function ConsultarTipoAreaPorIdentificador(ByVal idTipoArea As Integer, ByVal idEmpresa As Integer) As DsTipoArea Implements IDaoTipoDeArea.ConsultarTipoAreaPorIdentificador

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM TipoArea WHERE idEmpresa = @idEmpresa AND idTipoArea = @idTipoArea"

            Dim ds As DsTipoArea = New DsTipoArea()
            Dim datosTemporales As DataSet = New DataSet()
            Dim param(1) As CmdParameter

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idTipoArea", idTipoArea)
            db.ExecuteQuery(datosTemporales, sql, CommandType.Text, param)
            ds.TblTipoArea.Merge(datosTemporales.Tables(0))

            Return ds
        End Function

        Function ConsultarTipoAreaPorDescripcion(ByVal descripcionTipoArea As String, ByVal idEmpresa As Integer) As DsTipoArea Implements IDaoTipoDeArea.ConsultarTipoAreaPorDescripcion

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM TipoArea WHERE idEmpresa = @idEmpresa AND descripcionTipoArea like @descripcionTipoArea"

            Dim ds As DsTipoArea = New DsTipoArea()
            Dim datosTemporales As DataSet = New DataSet()
            Dim param(1) As CmdParameter

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            ' Wrapping the text in % turns LIKE into a substring match. For example, 'Adm' becomes
            ' '%Adm%' and matches 'Administrativa'. A % or _ typed by the user still acts as a
            ' wildcard.
            param(1) = New CmdParameter("@descripcionTipoArea", "%" + descripcionTipoArea + "%")
            db.ExecuteQuery(datosTemporales, sql, CommandType.Text, param)
            ds.TblTipoArea.Merge(datosTemporales.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Looks up the type by id alone, with no company filter.
        ''' </summary>
        Function ConsultarTipoDeAreaPorId(ByVal idTipoArea As Integer) As DsTipoArea Implements IDaoTipoDeArea.ConsultarTipoDeAreaPorId

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM TipoArea WHERE idTipoArea = @idTipoArea"

            Dim ds As DsTipoArea = New DsTipoArea()
            Dim datosTemporales As DataSet = New DataSet()
            Dim param(0) As CmdParameter

            param(0) = New CmdParameter("@idTipoArea", idTipoArea)
            db.ExecuteQuery(datosTemporales, sql, CommandType.Text, param)
            ds.TblTipoArea.Merge(datosTemporales.Tables(0))

            Return ds
        End Function

        Function ConsultarTipoAreaPorNombreAndIdEmpresaParaGuardarTipoArea(ByVal idEmpresa As Integer, ByVal descripcionTipoArea As String) As DsTipoArea Implements IDaoTipoDeArea.ConsultarTipoAreaPorNombreAndIdEmpresaParaGuardarTipoArea

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Uses exact equality on the description within one company, unlike the LIKE search
            ' above. Any returned row means a type with exactly that name already exists for the
            ' company.
            Dim sql As String = "SELECT * FROM TipoArea WHERE idEmpresa = @idEmpresa AND descripcionTipoArea = @descripcionTipoArea"

            Dim ds As DsTipoArea = New DsTipoArea()
            Dim datosTemporales As DataSet = New DataSet()
            Dim param(1) As CmdParameter

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@descripcionTipoArea", descripcionTipoArea)
            db.ExecuteQuery(datosTemporales, sql, CommandType.Text, param)
            ds.TblTipoArea.Merge(datosTemporales.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Only the first row of TblTipoArea is considered. A null or non-positive idTipoArea is
        ''' treated as new: idTipoArea = 0 goes to InsertarTipoArea, while idTipoArea = 7 goes to
        ''' ActualizarTipoArea and returns 7. An empty table makes Item(0) throw.
        ''' </summary>
        Public Function GuardarTipoArea(ByVal tipoArea As DsTipoArea, ByVal db As IDataBase) As Integer Implements IDaoTipoDeArea.GuardarTipoArea
            ' The null test has to come first, because reading a null column through the typed
            ' property idTipoArea throws.
            If tipoArea.TblTipoArea.Item(0).IsidTipoAreaNull() = False Then
                If tipoArea.TblTipoArea.Item(0).idTipoArea > 0 Then
                    Return ActualizarTipoArea(tipoArea, db)
                Else
                    Return InsertarTipoArea(tipoArea, db)
                End If
            Else
                Return InsertarTipoArea(tipoArea, db)
            End If

        End Function

        Private Function InsertarTipoArea(ByVal tipoArea As DsTipoArea, ByVal db As IDataBase) As Integer

            ' The batch inserts the row and then selects SCOPE_IDENTITY(), the identity created in
            ' the same scope, so ExecuteScalar returns the new key. The vbTab pieces only add
            ' whitespace to the SQL text.
            Dim sql As String = "INSERT INTO TipoArea " & _
            "(" & vbTab & "idEmpresa," + _
            vbTab & "descripcionTipoArea," & _
            vbTab & "detalleTipoArea)" + _
            " VALUES(" & vbTab & "@idEmpresa," + _
            vbTab & "@descripcionTipoArea," & _
            vbTab & "@detalleTipoArea); SELECT SCOPE_IDENTITY();"
            Dim param(2) As CmdParameter

            param(0) = New CmdParameter("@idEmpresa", tipoArea.TblTipoArea.Item(0).idEmpresa)
            param(1) = New CmdParameter("@descripcionTipoArea", tipoArea.TblTipoArea.Item(0).descripcionTipoArea)
            param(2) = New CmdParameter("@detalleTipoArea", tipoArea.TblTipoArea.Item(0).detalleTipoArea)

            Dim idTipoArea As Integer = db.ExecuteScalar(sql, CommandType.Text, param)
            ' Writing the new key back into the row means the caller sees it in the DataSet as
            ' well as in the return value. Passing the same DsTipoArea to GuardarTipoArea again
            ' would then update the row instead of inserting a duplicate.
            tipoArea.TblTipoArea.Item(0).idTipoArea = idTipoArea
            Return idTipoArea

        End Function

        ''' <summary>
        ''' Overwrites idEmpresa, description and detail of the row with this idTipoArea. If no row
        ''' has that id, nothing changes and the id is still returned.
        ''' </summary>
        Private Function ActualizarTipoArea(ByVal tipoArea As DsTipoArea, ByVal db As IDataBase) As Integer
            Dim sql As String = "UPDATE TipoArea " & _
            "SET idEmpresa = @idEmpresa," + _
            " descripcionTipoArea = @descripcionTipoArea," & _
            " detalleTipoArea = @detalleTipoArea" & _
            " WHERE idTipoArea = @idTipoArea"

            Dim param(3) As CmdParameter

            param(0) = New CmdParameter("@idTipoArea", tipoArea.TblTipoArea.Item(0).idTipoArea)
            param(1) = New CmdParameter("@idEmpresa", tipoArea.TblTipoArea.Item(0).idEmpresa)
            param(2) = New CmdParameter("@descripcionTipoArea", tipoArea.TblTipoArea.Item(0).descripcionTipoArea)
            param(3) = New CmdParameter("@detalleTipoArea", tipoArea.TblTipoArea.Item(0).detalleTipoArea)
            db.ExecuteCommand(sql, CommandType.Text, param)
            Return tipoArea.TblTipoArea.Item(0).idTipoArea
        End Function

        Function ConsultarAreasAsociadasATipoArea(ByVal idTipoArea As Integer) As DsAreaOrganizacional Implements IDaoTipoDeArea.ConsultarAreasAsociadasATipoArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The join through ta.idTipoArea returns only areas that currently point at this type,
            ' ordered by idArea. Only three columns of TblAreaOrganizacional get filled.
            Dim sql As String = "SELECT ao.idArea, ao.nombreArea, ao.idTipoArea FROM AreaOrganizacional ao, " & _
            "TipoArea ta WHERE ta.idTipoArea = @idTipoArea AND ta.idTipoArea = ao.idTipoArea ORDER BY ao.idArea"

            Dim ds As DsAreaOrganizacional = New DsAreaOrganizacional()
            Dim datosTemporales As DataSet = New DataSet()
            Dim param(0) As CmdParameter

            param(0) = New CmdParameter("@idTipoArea", idTipoArea)
            db.ExecuteQuery(datosTemporales, sql, CommandType.Text, param)
            ds.TblAreaOrganizacional.Merge(datosTemporales.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Detaches one area from its type by writing NULL via DBNull.Value. The area row itself
        ''' stays.
        ''' </summary>
        Public Sub EliminarRelacionTipoAreaArea(ByVal idArea As Integer, ByVal db As IDataBase) Implements IDaoTipoDeArea.EliminarRelacionTipoAreaArea
            Dim sql As String = "UPDATE AreaOrganizacional " & _
            "SET idTipoArea = @idTipoArea" & _
            " WHERE idArea = @idArea"

            Dim param(1) As CmdParameter

            param(0) = New CmdParameter("@idArea", idArea)
            param(1) = New CmdParameter("@idTipoArea", DBNull.Value)
            db.ExecuteCommand(sql, CommandType.Text, param)

        End Sub

        Function ConsultarAreasDeEmpresaSinAsociarATipoArea(ByVal idEmpresa As Integer, ByVal idTipoArea As Integer) As DsAreaOrganizacional Implements IDaoTipoDeArea.ConsultarAreasDeEmpresaSinAsociarATipoArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' NOT EXISTS keeps each company area whose idTipoArea is not the given one, including
            ' areas with a NULL idTipoArea, since no TipoArea row matches those. For example, with
            ' idTipoArea 3, areas of type 3 are left out, while areas of type 5 or with no type
            ' are listed.
            Dim sql As String = "SELECT ao.idArea, ao.nombreArea FROM AreaOrganizacional ao WHERE ao.idEmpresa = @idEmpresa AND NOT EXISTS" & _
            " (select 1 FROM TipoArea ta WHERE ta.idTipoArea = ao.idTipoArea AND ta.idTipoArea = @idTipoArea) ORDER BY ao.idArea"

            Dim ds As DsAreaOrganizacional = New DsAreaOrganizacional()
            Dim datosTemporales As DataSet = New DataSet()
            Dim param(1) As CmdParameter

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idTipoArea", idTipoArea)
            db.ExecuteQuery(datosTemporales, sql, CommandType.Text, param)
            ds.TblAreaOrganizacional.Merge(datosTemporales.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Overwrites idTipoArea on the area, so an area linked to another type moves to this one.
        ''' An area holds at most one type.
        ''' </summary>
        Public Sub EstablecerRelacionTipoAreaArea(ByVal idArea As Integer, ByVal idTipoArea As Integer, ByVal db As IDataBase) Implements IDaoTipoDeArea.EstablecerRelacionTipoAreaArea
            Dim sql As String = "UPDATE AreaOrganizacional " & _
            "SET idTipoArea = @idTipoArea" & _
            " WHERE idArea = @idArea"

            Dim param(1) As CmdParameter

            param(0) = New CmdParameter("@idArea", idArea)
            param(1) = New CmdParameter("@idTipoArea", idTipoArea)
            db.ExecuteCommand(sql, CommandType.Text, param)

        End Sub

        Function ReporteRelacionesTipoAreaArea(ByVal IdEmpresa As Integer) As DsTipoArea Implements IDaoTipoDeArea.ReporteRelacionesTipoAreaArea

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Pairs every typed area of the company with its type's id and description, ordered by
            ' type and then by area. Areas with no type drop out of the join.
            Dim sql As String = "SELECT ta.idTipoArea,ta.descripcionTipoArea, ao.idArea, ao.nombreArea, ao.idTipoArea FROM AreaOrganizacional ao, " & _
            "TipoArea ta WHERE ao.idEmpresa = @idEmpresa AND ta.idTipoArea = ao.idTipoArea ORDER BY ta.idTipoArea, ao.idArea"

            Dim ds As DsTipoArea = New DsTipoArea()
            Dim datosTemporales As DataSet = New DataSet()
            Dim param(0) As CmdParameter

            param(0) = New CmdParameter("@idEmpresa", IdEmpresa)
            db.ExecuteQuery(datosTemporales, sql, CommandType.Text, param)
            ' The joined rows are merged into TblTipoArea, even though they carry area columns as
            ' well.
            ds.TblTipoArea.Merge(datosTemporales.Tables(0))

            Return ds

        End Function

    End Class
End Namespace
