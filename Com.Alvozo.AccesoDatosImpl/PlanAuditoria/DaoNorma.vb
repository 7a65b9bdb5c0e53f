' Provides data access for Norma rows: lookups by company and chapter type, by id or description
' within a type, an exact-description lookup, and a save that inserts or updates. Queries that
' filter by type join Norma to Capitulo on idCapitulo and select n.*, so a norm's type is its
' chapter's type and the columns fit TblNorma. Each query locates its own IDataBase and merges the
' first result table into a new DsNorma, while GuardarNorma and its private helpers act only on
' row 0 through the caller's IDataBase.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports System.Data

Namespace PlanAuditoria

    Public Class DaoNorma
        Implements Com.Alvozo.AccesoDatos.PlanAuditoria.IDaoNorma


        ''' <summary>
        ''' The company filter applies to the norm's own idEmpresa; the joined chapter's company is
        ''' not compared. The opcion argument is bound as the chapter's idTipoCapitulo.
        ''' </summary>
        Public Function ConsultarNormasPorEmpresaAndTipoAuditoria(ByVal idEmpresa As Int32, ByVal opcion As Integer) As LogicaNegocio.DsNorma Implements AccesoDatos.PlanAuditoria.IDaoNorma.ConsultarNormasPorEmpresaAndTipoAuditoria
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT n.* FROM Norma n, Capitulo c WHERE n.idEmpresa = @idEmpresa AND c.idTipoCapitulo = @idTipoCapitulo AND n.idCapitulo = c.idCapitulo"
            Dim ds As New DsNorma
            Dim dsResult As New DataSet
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@idTipoCapitulo", opcion)
            db.ExecuteQuery(dsResult, sql, CommandType.Text, params)
            ds.TblNorma.Merge(dsResult.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Returns the norm only if it belongs to idEmpresa and its chapter has the given type; a
        ''' norm id under a chapter of another type yields an empty table.
        ''' </summary>
        Public Function ConsultarNormaPorIdentificadorAndTipoAuditoriaParaBusqueda(ByVal idEmpresa As Integer, ByVal idNorma As Integer, ByVal opcion As Integer) As LogicaNegocio.DsNorma Implements Com.Alvozo.AccesoDatos.PlanAuditoria.IDaoNorma.ConsultarNormaPorIdentificadorAndTipoAuditoriaParaBusqueda
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT n.* FROM Norma n, Capitulo c WHERE n.idEmpresa = @idEmpresa AND n.idNorma = @idNorma AND c.idTipoCapitulo = @idTipoCapitulo AND n.idCapitulo = c.idCapitulo"
            Dim ds As New DsNorma
            Dim dsResult As New DataSet
            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@idTipoCapitulo", opcion)
            params(2) = New CmdParameter("@idNorma", idNorma)
            db.ExecuteQuery(dsResult, sql, CommandType.Text, params)
            ds.TblNorma.Merge(dsResult.Tables(0))
            Return ds
        End Function

        Public Function ConsultarNormaPorDescripcionAndTipoAuditoriaParaBusqueda(ByVal idEmpresa As Integer, ByVal descripcionNorma As String, ByVal opcion As Integer) As DsNorma Implements AccesoDatos.PlanAuditoria.IDaoNorma.ConsultarNormaPorDescripcionAndTipoAuditoriaParaBusqueda
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT n.* FROM Norma n, Capitulo c WHERE n.idEmpresa = @idEmpresa AND n.descripcionNorma like @descripcionNorma AND c.idTipoCapitulo = @idTipoCapitulo AND n.idCapitulo = c.idCapitulo"
            Dim ds As New DsNorma
            Dim dsResult As New DataSet
            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@idTipoCapitulo", opcion)
            ' Substring match: "riesgo" is sent as "%riesgo%", and any % or _ in the input also
            ' acts as a wildcard. The type filter through the chapter still applies.
            params(2) = New CmdParameter("@descripcionNorma", "%" & descripcionNorma & "%")
            db.ExecuteQuery(dsResult, sql, CommandType.Text, params)
            ds.TblNorma.Merge(dsResult.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Exact description match within one company with no chapter join, so it finds norms of
        ''' every chapter type; ConsultarNormaPorDescripcionAndTipoAuditoriaParaBusqueda does the
        ''' per-type substring search.
        ''' </summary>
        Public Function ConsultarNormaPorDescripcionAndIdEmpresaParaGuarde(ByVal idEmpresa As Integer, ByVal descripcionNorma As String) As LogicaNegocio.DsNorma Implements AccesoDatos.PlanAuditoria.IDaoNorma.ConsultarNormaPorDescripcionAndIdEmpresaParaGuarde
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT n.* FROM Norma n WHERE n.idEmpresa = @idEmpresa AND n.descripcionNorma = @descripcionNorma"
            Dim ds As New DsNorma
            Dim dsResult As New DataSet
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@descripcionNorma", descripcionNorma)
            db.ExecuteQuery(dsResult, sql, CommandType.Text, params)
            ds.TblNorma.Merge(dsResult.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' As in DaoCapitulo.GuardarCapitulo, row 0's idNorma picks the statement: null, 0 or below
        ''' inserts, and a positive id such as 12 updates that row and returns 12. The null test
        ''' comes first because the typed idNorma property throws on null.
        ''' </summary>
        Public Function GuardarNorma(ByVal norma As LogicaNegocio.DsNorma, ByVal db As AccesoDatos.IDataBase) As Integer Implements AccesoDatos.PlanAuditoria.IDaoNorma.GuardarNorma
            If (Not (norma.TblNorma(0).IsidNormaNull)) Then
                If (norma.TblNorma(0).idNorma > 0) Then
                    Return ActualizarNorma(norma, db)
                Else
                    Return InsertarNorma(norma, db)
                End If
            Else
                Return InsertarNorma(norma, db)
            End If
        End Function

        ''' <summary>
        ''' The batch returns SCOPE_IDENTITY(), the inserted row's key, which is stored in row 0's
        ''' idNorma so that a later GuardarNorma with the same dataset updates instead of inserting
        ''' again. idCapitulo must be set, since reading a null typed column throws.
        ''' </summary>
        Private Function InsertarNorma(ByVal norma As LogicaNegocio.DsNorma, ByVal db As AccesoDatos.IDataBase) As Integer
            Dim sql As String = "INSERT INTO Norma (	idEmpresa,	descripcionNorma,	detalleNorma, idCapitulo) VALUES(	@idEmpresa,	@descripcionNorma, @detalleNorma, @idCapitulo); SELECT SCOPE_IDENTITY();"
            Dim params(3) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", norma.TblNorma(0).idEmpresa)
            params(1) = New CmdParameter("@descripcionNorma", norma.TblNorma(0).descripcionNorma)
            params(2) = New CmdParameter("@detalleNorma", norma.TblNorma(0).detalleNorma)
            params(3) = New CmdParameter("@idCapitulo", norma.TblNorma(0).idCapitulo)
            Dim id As Integer = CInt(db.ExecuteScalar(sql, CommandType.Text, params))
            norma.TblNorma(0).idNorma = id
            Return id
        End Function

        ''' <summary>
        ''' Rewrites all four data columns, idCapitulo included, so this can move a norm to another
        ''' chapter. It returns the existing id whatever the command affected.
        ''' </summary>
        Private Function ActualizarNorma(ByVal norma As LogicaNegocio.DsNorma, ByVal db As AccesoDatos.IDataBase) As Integer
            Dim sql As String = "UPDATE Norma SET idEmpresa = @idEmpresa, descripcionNorma = @descripcionNorma, detalleNorma = @detalleNorma, idCapitulo = @idCapitulo WHERE idNorma = @idNorma"
            Dim params(4) As CmdParameter
            params(0) = New CmdParameter("@idNorma", norma.TblNorma(0).idNorma)
            params(1) = New CmdParameter("@idEmpresa", norma.TblNorma(0).idEmpresa)
            params(2) = New CmdParameter("@descripcionNorma", norma.TblNorma(0).descripcionNorma)
            params(3) = New CmdParameter("@detalleNorma", norma.TblNorma(0).detalleNorma)
            params(4) = New CmdParameter("@idCapitulo", norma.TblNorma(0).idCapitulo)
            db.ExecuteCommand(sql, CommandType.Text, params)
            Return norma.TblNorma(0).idNorma
        End Function
    End Class
End Namespace
