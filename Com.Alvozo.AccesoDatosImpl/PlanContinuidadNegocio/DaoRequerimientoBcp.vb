' Reads and writes business-continuity requirements, and their weighted links to categories, in
' the RequerimientoBcp, RequerimientoCategoria, CategoriaBcp and CategoriaRiesgo tables. Methods
' that take only keys get their own IDataBase from LocalizadorAccesoDatos. Methods that take an
' IDataBase argument run on the caller's instance, so a caller can do several reads and writes
' through one object. Every query binds its values as CmdParameter entries, fills an untyped
' DataSet, and merges its first table into a typed dataset that is returned. Inserts fetch
' SCOPE_IDENTITY() and write the new key back into the row passed in, so later calls can use it.
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

Namespace PlanContinuidadNegocio

    ''' <summary>
    ''' Holds no fields, so every call is independent and the only shared state is whatever
    ''' IDataBase instance the caller passes in.
    ''' </summary>
    Public Class DaoRequerimientoBcp
        Implements IDaoRequerimientoBcp


        ''' <summary>
        ''' Returns every requirement of one company, with no other filter; the typed table is
        ''' empty, not Nothing, when the company has none.
        ''' </summary>
        Public Function ConsultarRequerimientosAVerificarPorEmpresa(idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoRequerimientoBcp.ConsultarRequerimientosAVerificarPorEmpresa
            ' The database service comes from the locator on each call, so this read runs apart
            ' from any IDataBase a caller is using for writes.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM RequerimientoBcp WHERE idEmpresa = @idEmpresa "
            Dim tabla As New DsRequerimientoBcp
            Dim ds As New DataSet
            Dim parametros(0) As CmdParameter

            parametros(0) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(ds, sql, CommandType.Text, parametros)

            ' Merge copies the result rows into the typed table by column name, so the SELECT *
            ' columns must match the names of TblRequerimientoBcp to fill its typed properties.
            tabla.TblRequerimientoBcp.Merge(ds.Tables(0))

            Return tabla
        End Function

        ''' <summary>
        ''' Filters on both keys, so an identifier that belongs to another company yields an empty
        ''' table instead of that company's row.
        ''' </summary>
        Public Function ConsultarRequerimientoPorIdentificadorAndPorEmpresa(idRequerimientoBcp As Integer, idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoRequerimientoBcp.ConsultarRequerimientoPorIdentificadorAndPorEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM RequerimientoBcp WHERE idEmpresa = @idEmpresa AND idRequerimientoBcp = @idRequerimientoBcp"
            Dim tabla As New DsRequerimientoBcp
            Dim ds As New DataSet
            Dim parametros(1) As CmdParameter

            parametros(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parametros(1) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)

            db.ExecuteQuery(ds, sql, CommandType.Text, parametros)

            tabla.TblRequerimientoBcp.Merge(ds.Tables(0))

            Return tabla
        End Function

        ''' <summary>
        ''' Partial, company-scoped search on the description; several rows may match.
        ''' </summary>
        Public Function ConsultarRequerimientoPorDescripcion(descripcionRequerimiento As String, idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoRequerimientoBcp.ConsultarRequerimientoPorDescripcion
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM RequerimientoBcp WHERE idEmpresa = @idEmpresa AND descripcionRequerimiento like @descripcionRequerimiento"
            Dim tabla As New DsRequerimientoBcp
            Dim ds As New DataSet
            Dim parametros(1) As CmdParameter

            parametros(0) = New CmdParameter("@idEmpresa", idEmpresa)

            ' The text is wrapped as a contains pattern: "agua" becomes "%agua%" and matches
            ' "Tratamiento de agua". A % or _ typed by the user acts as a wildcard, and a Nothing
            ' description concatenates to "%%", which matches every non-null description of the
            ' company.
            parametros(1) = New CmdParameter("@descripcionRequerimiento", "%" & descripcionRequerimiento & "%")

            db.ExecuteQuery(ds, sql, CommandType.Text, parametros)

            tabla.TblRequerimientoBcp.Merge(ds.Tables(0))

            Return tabla
        End Function

        ''' <summary>
        ''' Looks up by identifier alone, without the company filter used in
        ''' ConsultarRequerimientoPorIdentificadorAndPorEmpresa.
        ''' </summary>
        Public Function ConsultarRequerimientoAVerificarPorId(idRequerimientoBcp As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoRequerimientoBcp.ConsultarRequerimientoAVerificarPorId
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM RequerimientoBcp WHERE idRequerimientoBcp = @idRequerimientoBcp"
            Dim tabla As New DsRequerimientoBcp
            Dim ds As New DataSet
            Dim parametros(0) As CmdParameter

            parametros(0) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)

            db.ExecuteQuery(ds, sql, CommandType.Text, parametros)

            tabla.TblRequerimientoBcp.Merge(ds.Tables(0))

            Return tabla
        End Function

        ''' <summary>
        ''' Exact, not partial, match on the description within one company; a non-empty result
        ''' means that description is already used there, which a caller can check before saving.
        ''' </summary>
        Public Function ConsultarRequerimientoPorDescripcionAndIdEmpresaParaGuardarRequerimiento(idEmpresa As Integer, descripcionRequerimiento As String) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoRequerimientoBcp.ConsultarRequerimientoPorDescripcionAndIdEmpresaParaGuardarRequerimiento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM RequerimientoBcp WHERE idEmpresa = @idEmpresa AND descripcionRequerimiento = @descripcionRequerimiento"
            Dim tabla As New DsRequerimientoBcp
            Dim ds As New DataSet
            Dim parametros(1) As CmdParameter

            parametros(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parametros(1) = New CmdParameter("@descripcionRequerimiento", descripcionRequerimiento)

            db.ExecuteQuery(ds, sql, CommandType.Text, parametros)

            tabla.TblRequerimientoBcp.Merge(ds.Tables(0))

            Return tabla
        End Function

        ''' <summary>
        ''' Exact match on the code within one company. Because SQL "=" never matches NULL,
        ''' requirements stored without a code are never returned, even when a code is compared.
        ''' </summary>
        Public Function ConsultarRequerimientoPorCodigoAndIdEmpresaParaGuardarRequerimiento(idEmpresa As Integer, codigo As String) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoRequerimientoBcp.ConsultarRequerimientoPorCodigoAndIdEmpresaParaGuardarRequerimiento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM RequerimientoBcp WHERE idEmpresa = @idEmpresa AND codigo = @codigo"
            Dim tabla As New DsRequerimientoBcp
            Dim ds As New DataSet
            Dim parametros(1) As CmdParameter

            parametros(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parametros(1) = New CmdParameter("@codigo", codigo)

            db.ExecuteQuery(ds, sql, CommandType.Text, parametros)

            tabla.TblRequerimientoBcp.Merge(ds.Tables(0))

            Return tabla
        End Function

        ''' <summary>
        ''' Chooses the write from the first row only. An identifier that is null or not positive
        ''' (for example 0) leads to an insert, while 15 leads to an update of row 15. The table
        ''' must hold at least one row, or indexing row 0 fails.
        ''' </summary>
        Public Function GuardarRequerimiento(requerimiento As DsRequerimientoBcp, db As IDataBase) As Integer Implements IDaoRequerimientoBcp.GuardarRequerimiento

            If Not requerimiento.TblRequerimientoBcp(0).IsidRequerimientoBcpNull Then
                If requerimiento.TblRequerimientoBcp(0).idRequerimientoBcp > 0 Then
                    Return ActualizarRequerimiento(requerimiento, db)
                Else
                    Return InsertarRequerimiento(requerimiento, db)
                End If
            Else
                Return InsertarRequerimiento(requerimiento, db)
            End If

        End Function

        ''' <summary>
        ''' Inserts row 0 of the dataset and returns the identity SQL Server assigned, reading it in
        ''' the same batch with SCOPE_IDENTITY() so identities made in other scopes are not picked
        ''' up.
        ''' </summary>
        Private Function InsertarRequerimiento(requerimiento As DsRequerimientoBcp, db As IDataBase) As Integer

            Dim sql As String = "INSERT INTO RequerimientoBcp (" & _
                                  vbTab & "idEmpresa," & _
                                  vbTab & "descripcionRequerimiento," & _
                                  vbTab & "detalleRequerimiento, codigo" & _
                                  ") VALUES(" & _
                                  vbTab & "@idEmpresa," & _
                                  vbTab & "@descripcionRequerimiento," & _
                                  vbTab & "@detalleRequerimiento, @codigo" & _
                                  "); SELECT SCOPE_IDENTITY();"
            ' Four parameters, matching the four placeholders in the INSERT; idRequerimientoBcp is
            ' left out because the database generates it.
            Dim parameters(3) As CmdParameter
            Dim result As Integer

            parameters(0) = New CmdParameter("@idEmpresa", requerimiento.TblRequerimientoBcp(0).idEmpresa)
            parameters(1) = New CmdParameter("@descripcionRequerimiento", requerimiento.TblRequerimientoBcp(0).descripcionRequerimiento)

            ' An empty detail is stored as NULL rather than as an empty string;
            ' ActualizarRequerimiento applies the same rule, so both paths leave the column in the
            ' same state.
            If requerimiento.TblRequerimientoBcp(0).detalleRequerimiento <> "" Then
                parameters(2) = New CmdParameter("@detalleRequerimiento", requerimiento.TblRequerimientoBcp(0).detalleRequerimiento)
            Else
                parameters(2) = New CmdParameter("@detalleRequerimiento", DBNull.Value)
            End If

            ' An empty code is also stored as NULL, so a requirement without a code is never found
            ' later by ConsultarRequerimientoPorCodigoAndIdEmpresaParaGuardarRequerimiento.
            If requerimiento.TblRequerimientoBcp(0).codigo <> "" Then
                parameters(3) = New CmdParameter("@codigo", requerimiento.TblRequerimientoBcp(0).codigo)
            Else
                parameters(3) = New CmdParameter("@codigo", DBNull.Value)
            End If

            ' ExecuteScalar returns the single value selected by SCOPE_IDENTITY(), which is
            ' assigned to an Integer result.
            result = db.ExecuteScalar(sql, CommandType.Text, parameters)

            ' Writes the new key back into the caller's row, so after GuardarRequerimiento the
            ' dataset already carries the identifier needed to save its category links.
            requerimiento.TblRequerimientoBcp(0).idRequerimientoBcp = result

            Return result
        End Function

        ''' <summary>
        ''' Overwrites all four data columns of the row with the given identifier, so any field left
        ''' empty in the dataset becomes NULL in the database.
        ''' </summary>
        Private Function ActualizarRequerimiento(requerimiento As DsRequerimientoBcp, db As IDataBase) As Integer

            Dim sql As String = "UPDATE RequerimientoBcp " & _
                                  "SET idEmpresa = @idEmpresa, " & _
                                "descripcionRequerimiento = @descripcionRequerimiento, " & _
                                "detalleRequerimiento = @detalleRequerimiento, codigo = @codigo" & _
                                " WHERE idRequerimientoBcp = @idRequerimientoBcp"
            ' Five parameters: the key for the WHERE clause plus the four columns that are set.
            Dim parameters(4) As CmdParameter

            parameters(0) = New CmdParameter("@idRequerimientoBcp", requerimiento.TblRequerimientoBcp(0).idRequerimientoBcp)
            parameters(1) = New CmdParameter("@idEmpresa", requerimiento.TblRequerimientoBcp(0).idEmpresa)
            parameters(2) = New CmdParameter("@descripcionRequerimiento", requerimiento.TblRequerimientoBcp(0).descripcionRequerimiento)

            If requerimiento.TblRequerimientoBcp(0).detalleRequerimiento <> "" Then
                parameters(3) = New CmdParameter("@detalleRequerimiento", requerimiento.TblRequerimientoBcp(0).detalleRequerimiento)
            Else
                parameters(3) = New CmdParameter("@detalleRequerimiento", DBNull.Value)
            End If

            If requerimiento.TblRequerimientoBcp(0).codigo <> "" Then
                parameters(4) = New CmdParameter("@codigo", requerimiento.TblRequerimientoBcp(0).codigo)
            Else
                parameters(4) = New CmdParameter("@codigo", DBNull.Value)
            End If

            ' The affected-row count is not checked. If no row has this identifier, nothing
            ' changes and the identifier is still returned below.
            db.ExecuteCommand(sql, CommandType.Text, parameters)

            Return requerimiento.TblRequerimientoBcp(0).idRequerimientoBcp
        End Function

        ''' <summary>
        ''' Lists the active categories (activo = 1) of a company, each joined with its risk
        ''' category to take the description, sorted by risk category identifier. Inactive
        ''' categories and risk categories without a CategoriaBcp row are left out.
        ''' </summary>
        Public Function ConsultarSeleccionDeCategoriasParaBcp(idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsCategoriaBcp Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoRequerimientoBcp.ConsultarSeleccionDeCategoriasParaBcp
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT cb.idCategoriaBcp, cr.idCategoriaRiesgo, cr.descripcionCategoria " & _
                                "FROM CategoriaRiesgo cr, CategoriaBcp cb " & _
                                "WHERE cr.idEmpresa = @idEmpresa AND " & _
                                "cr.idCategoriaRiesgo = cb.idCategoriaRiesgo AND " & _
                                "cb.activo = 1 " & _
                                "ORDER BY cr.idCategoriaRiesgo"
            Dim tabla As New DsCategoriaBcp
            Dim ds As New DataSet
            Dim parametros(0) As CmdParameter

            parametros(0) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(ds, sql, CommandType.Text, parametros)

            tabla.TblCategoriaBcp.Merge(ds.Tables(0))

            Return tabla
        End Function

        ''' <summary>
        ''' No return type is declared, so the result is typed as Object. It holds a
        ''' DsRequerimientoCategoria with the link rows for this requirement and category pair, and
        ''' an empty table means no link exists yet. A caller can use that to choose between
        ''' ActulizarRelacionCategoriaRequerimiento and GuardarRelacionCategoriaRequerimiento.
        ''' </summary>
        Public Function ConsultarExistenciaDeRelacionRequerimientoCategoria(pesosCategorias As DsRequerimientoCategoria.TblRequerimientoCategoriaRow, db As IDataBase) Implements IDaoRequerimientoBcp.ConsultarExistenciaDeRelacionRequerimientoCategoria
            Dim sql As String = "SELECT * FROM RequerimientoCategoria" & _
                        " WHERE idRequerimientoBcp = @idRequerimientoBcp AND idCategoriaBcp = @idCategoriaBcp"
            Dim tabla As New DsRequerimientoCategoria
            Dim ds As New DataSet
            Dim parametros(1) As CmdParameter

            parametros(0) = New CmdParameter("@idRequerimientoBcp", pesosCategorias.idRequerimientoBcp)
            parametros(1) = New CmdParameter("@idCategoriaBcp", pesosCategorias.idCategoriaBcp)

            db.ExecuteQuery(ds, sql, CommandType.Text, parametros)

            tabla.TblRequerimientoCategoria.Merge(ds.Tables(0))

            Return tabla
        End Function

        ''' <summary>
        ''' Changes only the weight of an existing link, found by its requirement and category pair.
        ''' It returns the requirement identifier, not a row count, and gives the same value whether
        ''' or not a row matched.
        ''' </summary>
        Public Function ActulizarRelacionCategoriaRequerimiento(pesosCategorias As DsRequerimientoCategoria.TblRequerimientoCategoriaRow, db As IDataBase) As Integer Implements IDaoRequerimientoBcp.ActulizarRelacionCategoriaRequerimiento

            Dim sql As String = "UPDATE RequerimientoCategoria " & _
                                    "SET pesoCategoria = @pesoCategoria " & _
                                    "WHERE idRequerimientoBcp = @idRequerimientoBcp AND idCategoriaBcp = @idCategoriaBcp"
            Dim parameters(2) As CmdParameter

            parameters(0) = New CmdParameter("@idRequerimientoBcp", pesosCategorias.idRequerimientoBcp)
            parameters(1) = New CmdParameter("@idCategoriaBcp", pesosCategorias.idCategoriaBcp)
            parameters(2) = New CmdParameter("@pesoCategoria", pesosCategorias.pesoCategoria)

            db.ExecuteCommand(sql, CommandType.Text, parameters)

            Return pesosCategorias.idRequerimientoBcp
        End Function

        ''' <summary>
        ''' Creates a new link with its weight, and stores the generated identity in
        ''' idRequerimientoCategoria of the row passed in, as well as returning it.
        ''' </summary>
        Public Function GuardarRelacionCategoriaRequerimiento(pesosCategorias As DsRequerimientoCategoria.TblRequerimientoCategoriaRow, db As IDataBase) As Integer Implements IDaoRequerimientoBcp.GuardarRelacionCategoriaRequerimiento

            Dim sql As String = "INSERT INTO RequerimientoCategoria (" & _
                                  vbTab & "idRequerimientoBcp," & _
                                  vbTab & "idCategoriaBcp," & _
                                  vbTab & "pesoCategoria" & _
                                  ") VALUES(" & _
                                  vbTab & "@idRequerimientoBcp," & _
                                  vbTab & "@idCategoriaBcp," & _
                                  vbTab & "@pesoCategoria" & _
                                  "); SELECT SCOPE_IDENTITY();"
            Dim parameters(2) As CmdParameter
            Dim result As Integer

            parameters(0) = New CmdParameter("@idRequerimientoBcp", pesosCategorias.idRequerimientoBcp)
            parameters(1) = New CmdParameter("@idCategoriaBcp", pesosCategorias.idCategoriaBcp)
            parameters(2) = New CmdParameter("@pesoCategoria", pesosCategorias.pesoCategoria)

            result = db.ExecuteScalar(sql, CommandType.Text, parameters)

            pesosCategorias.idRequerimientoCategoria = result

            Return result
        End Function

        ''' <summary>
        ''' Builds the weight grid for one company. The LEFT JOINs keep every requirement of the
        ''' company, including requirements with no links. For those, the link columns come back
        ''' NULL and ISNULL turns the weight into 0, so requirement 7 with no links yields one row:
        ''' null link id, weight 0, requirement 7, null category.
        ''' </summary>
        Public Function ConsultarPesosAsignadosARequerimientosPorCategoria(idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoCategoria Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoRequerimientoBcp.ConsultarPesosAsignadosARequerimientosPorCategoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The CategoriaBcp join carries the company condition in its ON clause, so it does not
            ' drop any rows; it only supplies the second sort key, which is NULL when the category
            ' belongs to another company.
            Dim sql As String = "SELECT rc.idRequerimientoCategoria, ISNULL(rc.pesoCategoria,0) as pesoCategoria, r.idRequerimientoBcp, rc.idCategoriaBcp " & _
                          "FROM RequerimientoBcp r " & _
                          "LEFT OUTER JOIN RequerimientoCategoria rc ON rc.idRequerimientoBcp = r.idRequerimientoBcp " & _
                          "LEFT OUTER JOIN CategoriaBcp c ON c.idCategoriaBcp = rc.idCategoriaBcp AND c.idEmpresa = @idEmpresa " & _
                          "WHERE r.idEmpresa = @idEmpresa " & _
                          "ORDER BY r.idRequerimientoBcp, c.idCategoriaBcp"
            Dim tabla As New DsRequerimientoCategoria
            Dim ds As New DataSet
            Dim parametros(0) As CmdParameter

            parametros(0) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(ds, sql, CommandType.Text, parametros)

            tabla.TblRequerimientoCategoria.Merge(ds.Tables(0))

            Return tabla
        End Function

        ''' <summary>
        ''' Returns the full requirement rows linked to one category through RequerimientoCategoria,
        ''' using the caller's IDataBase. An empty table means no requirement is linked to that
        ''' category.
        ''' </summary>
        Public Function ConsultarRequerimientosAsociadasACategoria(idCategoriaBcp As Integer, db As IDataBase) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoRequerimientoBcp.ConsultarRequerimientosAsociadasACategoria
            Dim sql As String = "SELECT rb.* FROM RequerimientoBcp rb, RequerimientoCategoria r, CategoriaBcp c WHERE c.idCategoriaBcp = @idCategoriaBcp AND c.idCategoriaBcp = r.idCategoriaBcp AND rb.idRequerimientoBcp = r.idRequerimientoBcp"
            Dim tabla As New DsRequerimientoBcp
            Dim ds As New DataSet
            Dim parametros(0) As CmdParameter

            parametros(0) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)

            db.ExecuteQuery(ds, sql, CommandType.Text, parametros)

            tabla.TblRequerimientoBcp.Merge(ds.Tables(0))

            Return tabla
        End Function

        ''' <summary>
        ''' Returns the link row, including its weight, for one requirement and category. The inner
        ''' join with CategoriaBcp means nothing comes back if the category row does not exist,
        ''' unlike ConsultarExistenciaDeRelacionRequerimientoCategoria, which reads
        ''' RequerimientoCategoria alone.
        ''' </summary>
        Public Function ConsultarImpactoDeRequerimientosPorCategoria(idRequerimientoBcp As Integer, idCategoriaBcp As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoCategoria Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoRequerimientoBcp.ConsultarImpactoDeRequerimientosPorCategoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Selecting r.* limits the columns to RequerimientoCategoria, so the merge into
            ' TblRequerimientoCategoria gets no CategoriaBcp columns.
            Dim sql As String = "SELECT r.* " & _
                                "FROM RequerimientoCategoria r, CategoriaBcp c WHERE c.idCategoriaBcp = @idCategoriaBcp AND " & _
                                "r.idRequerimientoBcp = @idRequerimientoBcp AND c.idCategoriaBcp = r.idCategoriaBcp"
            Dim tabla As New DsRequerimientoCategoria
            Dim ds As New DataSet
            Dim parametros(1) As CmdParameter

            parametros(0) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
            parametros(1) = New CmdParameter("@idCategoriaBcp", idCategoriaBcp)

            db.ExecuteQuery(ds, sql, CommandType.Text, parametros)

            tabla.TblRequerimientoCategoria.Merge(ds.Tables(0))

            Return tabla
        End Function

    End Class

End Namespace
