' Reads and writes rows of the Divisa table, which holds a company's currencies, and returns the
' results as typed DsDivisa datasets. Query methods get their own IDataBase from
' LocalizadorAccesoDatos, run parameterized SQL text into a plain DataSet, and merge its first
' table into a new DsDivisa. The write path uses an IDataBase passed in by the caller instead.
' GuardarDivisa inspects the first TblDivisa row and sends it to InsertarDivisa or
' ActualizarDivisa. Every method that takes a DsDivisa reads only row 0, so that row must exist.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Utils.Servicio

Namespace RERO
    Public Class DaoDivisa

        Implements IDaoDivisa

        ''' <summary>
        ''' Returns every currency of the given company. An id with no matches yields a DsDivisa
        ''' whose TblDivisa is empty.
        ''' </summary>
        Public Function ConsultarDivisasPorIdEmpresa(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsDivisa Implements IDaoDivisa.ConsultarDivisasPorIdEmpresa

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlCmd As String
            Dim dsDivisa As New DsDivisa()
            Dim ds As New DataSet()
            Dim parameters(0) As CmdParameter

            sqlCmd = "SELECT d.idDivisa, d.nombreDivisa, d.idEmpresa, d.codigo " & _
                     "FROM Divisa d WHERE d.idEmpresa = @idEmpresa "

            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(ds, sqlCmd, CommandType.Text, parameters)
            ' Merge copies result rows into the typed table by matching column names, so the
            ' SELECT column names must match those of TblDivisa.
            dsDivisa.TblDivisa.Merge(ds.Tables(0))

            Return dsDivisa

        End Function

        Public Function ConsultarDivisasPorIdDivisa(ByVal IdDivisa As Integer) As Com.Alvozo.LogicaNegocio.DsDivisa Implements IDaoDivisa.ConsultarDivisasPorIdDivisa

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlCmd As String
            Dim dsDivisa As New DsDivisa()
            Dim ds As New DataSet()
            Dim parameters(0) As CmdParameter

            ' SELECT * returns every Divisa column. DataTable.Merge defaults to
            ' MissingSchemaAction.Add, so any column that TblDivisa lacks is added to it rather
            ' than dropped.
            sqlCmd = "SELECT * FROM Divisa WHERE idDivisa = @idDivisa "

            parameters(0) = New CmdParameter("@idDivisa", IdDivisa)

            db.ExecuteQuery(ds, sqlCmd, CommandType.Text, parameters)
            dsDivisa.TblDivisa.Merge(ds.Tables(0))

            Return dsDivisa


        End Function

        ''' <summary>
        ''' Searches for a currency with the same name in the same company, using row 0 of the
        ''' passed dataset as the key. The input dataset is not modified. An empty result means no
        ''' currency in that company has the name.
        ''' </summary>
        Public Function ObtenerDivisaPorNombre(ByVal divisa As DsDivisa) As DsDivisa Implements IDaoDivisa.ObtenerDivisaPorNombre

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim ds As New DataSet()
            Dim dsDivisa As New DsDivisa()
            Dim sql As String = "SELECT * FROM Divisa WHERE nombreDivisa = @nombreDivisa AND idEmpresa = @idEmpresa"
            Dim parameters(1) As CmdParameter

            parameters(0) = New CmdParameter("@idEmpresa", divisa.TblDivisa(0).idEmpresa)
            parameters(1) = New CmdParameter("@nombreDivisa", divisa.TblDivisa(0).nombreDivisa)

            db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            dsDivisa.TblDivisa.Merge(ds.Tables(0))

            Return dsDivisa

        End Function

        ''' <summary>
        ''' Picks insert or update from row 0. A non-null idDivisa above zero (for example 7)
        ''' updates that record. A null id, or one of zero or less (for example 0 or -1), inserts a
        ''' new record. In both cases the row's id is returned, and the write runs on the connection
        ''' the caller supplies.
        ''' </summary>
        Public Function GuardarDivisa(ByVal divisa As DsDivisa, ByVal db As IDataBase) As Integer Implements IDaoDivisa.GuardarDivisa

            ' IsidDivisaNull is tested first because reading a null column through a typed-row
            ' property throws.
            If (Not divisa.TblDivisa(0).IsidDivisaNull) Then
                If (divisa.TblDivisa(0).idDivisa > 0) Then
                    Return ActualizarDivisa(divisa, db)
                Else
                    Return InsertarDivisa(divisa, db)
                End If
            Else
                Return InsertarDivisa(divisa, db)
            End If

        End Function


        ''' <summary>
        ''' Inserts row 0 and reads the new identity with SCOPE_IDENTITY in the same batch. The id
        ''' therefore comes from this insert and not from one made by a trigger.
        ''' </summary>
        Public Function InsertarDivisa(ByVal divisa As DsDivisa, ByVal db As IDataBase) As Integer
            Dim sql As String
            Dim parameters(2) As CmdParameter
            Dim idGenerado As Integer
            sql = "INSERT INTO Divisa (nombreDivisa,idEmpresa,codigo) VALUES(@nombreDivisa,@idEmpresa,@codigo); SELECT SCOPE_IDENTITY();"


            parameters(0) = New CmdParameter("@nombreDivisa", divisa.TblDivisa(0).nombreDivisa)

            parameters(1) = New CmdParameter("@idEmpresa", divisa.TblDivisa(0).idEmpresa)
            parameters(2) = New CmdParameter("@codigo", divisa.TblDivisa(0).codigo)
            ' The scalar result is narrowed to Integer when it is assigned.
            idGenerado = db.ExecuteScalar(sql, CommandType.Text, parameters)

            ' Writing the id back lets the caller see the new key. If that id is above zero, a
            ' later GuardarDivisa call with the same dataset takes the update branch.
            divisa.TblDivisa(0).idDivisa = idGenerado

            Return idGenerado
        End Function

        ''' <summary>
        ''' Overwrites the company, name and code of the record whose idDivisa equals row 0's id. It
        ''' returns that id whether or not a record matched, because the affected row count is never
        ''' read.
        ''' </summary>
        Private Function ActualizarDivisa(ByVal divisa As DsDivisa, ByVal db As IDataBase) As Integer

            Dim sqlQuery As String = "UPDATE Divisa SET idEmpresa = @idEmpresa, " & _
                                     " nombreDivisa = @nombreDivisa, " & _
                                     " codigo = @codigo " & _
                                     " WHERE idDivisa = @idDivisa"
            Dim parameters(3) As CmdParameter

            parameters(0) = New CmdParameter("@nombreDivisa", divisa.TblDivisa(0).nombreDivisa)
            parameters(1) = New CmdParameter("@idEmpresa", divisa.TblDivisa(0).idEmpresa)
            parameters(2) = New CmdParameter("@idDivisa", divisa.TblDivisa(0).idDivisa)
            parameters(3) = New CmdParameter("@codigo", divisa.TblDivisa(0).codigo)

            db.ExecuteCommand(sqlQuery, CommandType.Text, parameters)

            Return divisa.TblDivisa(0).idDivisa

        End Function

        ''' <summary>
        ''' Works like ObtenerDivisaPorNombre but matches on codigo within row 0's company. A
        ''' non-empty result means that code is already in use there.
        ''' </summary>
        Public Function ObtenerDivisaPorCodigoYEmpresa(ByVal divisa As DsDivisa) As DsDivisa Implements IDaoDivisa.ObtenerDivisaPorCodigoYEmpresa

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim ds As New DataSet()
            Dim dsDivisa As New DsDivisa()
            Dim sql As String = "SELECT * FROM Divisa WHERE codigo = @codigo AND idEmpresa = @idEmpresa"
            Dim parameters(1) As CmdParameter

            parameters(0) = New CmdParameter("@idEmpresa", divisa.TblDivisa(0).idEmpresa)
            parameters(1) = New CmdParameter("@codigo", divisa.TblDivisa(0).codigo)

            db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
            dsDivisa.TblDivisa.Merge(ds.Tables(0))

            Return dsDivisa

        End Function

    End Class
End Namespace
