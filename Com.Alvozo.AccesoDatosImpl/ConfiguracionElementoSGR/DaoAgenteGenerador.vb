' Reads, saves and deletes rows of the AgenteGenerador table and returns results in the typed
' DsAgenteGenerador dataset. Each query method gets its own IDataBase from LocalizadorAccesoDatos,
' runs parameterized SQL into a scratch DataSet and merges that result's first table into a fresh
' TblAgenteGenerador. The save and delete methods instead use an IDataBase passed in by the
' caller, so the caller chooses which database object performs the writes. Saving chooses between
' insert and update from the first row's idAgente. Two count methods report how many
' EstudioAmenazaAgente and Segmento rows reference a given agent.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
    Public Class DaoAgenteGenerador
        Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAgenteGenerador

        ''' <summary>
        ''' Returns every agent of one company, ordered by idAgente, each with its company's
        ''' nombreEmpresa from the join on Empresa; a company with no agents gives an empty table
        ''' rather than Nothing.
        ''' </summary>
        Public Function ConsultarAgenteGeneradorPoridEmpresa(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsAgenteGenerador Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAgenteGenerador.ConsultarAgenteGeneradorPoridEmpresa

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim comando As String
            Dim ds As New DsAgenteGenerador
            Dim dt As DataSet
            Dim param As Com.Alvozo.AccesoDatos.CmdParameter()

            ' The join on Empresa keeps only agents whose company row exists. If
            ' TblAgenteGenerador has no nombreEmpresa column, Merge adds it, because the
            ' one-argument DataTable.Merge uses MissingSchemaAction.Add.
            comando = "SELECT ag.*,e.nombreEmpresa FROM AgenteGenerador ag, Empresa e WHERE ag.idEmpresa = @idEmpresa AND e.idEmpresa = ag.idEmpresa ORDER BY ag.idAgente"

            dt = New DataSet

            ' VB's ReDim takes an upper bound, so param(0) gives a one-element array and param(1)
            ' gives two.
            ReDim param(0)

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(dt, comando, CommandType.Text, param)

            ' The cast reaches the base DataTable.Merge, which copies the rows of the query's
            ' first result table into the typed table. ExecuteQuery must have filled at least one
            ' table, or Tables(0) fails.
            CType(ds.TblAgenteGenerador, DataTable).Merge(dt.Tables(0))

            Return ds
        End Function
        ''' <summary>
        ''' Looks an agent up by idAgente alone, with no company filter; an unknown id yields an
        ''' empty table.
        ''' </summary>
        Public Function ConsultarAgenteGeneradorPoridAgente(ByVal idAgente As Integer) As Com.Alvozo.LogicaNegocio.DsAgenteGenerador Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAgenteGenerador.ConsultarAgenteGeneradorPoridAgente

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim comando As String
            Dim ds As New DsAgenteGenerador
            Dim dt As DataSet
            Dim param As Com.Alvozo.AccesoDatos.CmdParameter()

            comando = "SELECT * FROM AgenteGenerador WHERE idAgente = @idAgente "

            dt = New DataSet

            ReDim param(0)

            param(0) = New CmdParameter("@idAgente", idAgente)

            db.ExecuteQuery(dt, comando, CommandType.Text, param)

            CType(ds.TblAgenteGenerador, DataTable).Merge(dt.Tables(0))

            Return ds
        End Function
        ''' <summary>
        ''' Performs a substring search on nombreAgente within one company. The surrounding % signs
        ''' let "bomba" match "Bomba de agua". An empty descripcion becomes "%%" and matches every
        ''' non-null name. Any % or _ inside descripcion is not escaped, so it acts as a LIKE
        ''' wildcard.
        ''' </summary>
        Public Function ConsultarAgenteGeneradorPoridEmpresaAnddescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As Com.Alvozo.LogicaNegocio.DsAgenteGenerador Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAgenteGenerador.ConsultarAgenteGeneradorPoridEmpresaAnddescripcion

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim comando As String
            Dim ds As New DsAgenteGenerador
            Dim dt As DataSet
            Dim param As Com.Alvozo.AccesoDatos.CmdParameter()

            comando = "SELECT * FROM AgenteGenerador WHERE idEmpresa = @idEmpresa " & " AND nombreAgente like @descripcion"

            dt = New DataSet

            ReDim param(1)

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@descripcion", "%" & descripcion & "%")

            db.ExecuteQuery(dt, comando, CommandType.Text, param)

            CType(ds.TblAgenteGenerador, DataTable).Merge(dt.Tables(0))

            Return ds
        End Function


        ''' <summary>
        ''' Matches the name exactly instead of with LIKE, so a non-empty result shows that the
        ''' company already has an agent with that exact nombreAgente.
        ''' </summary>
        Public Function ConsultarAgenteGeneradorPoridEmpresaAnddescripcionValidarNombre(ByVal idEmpresa As Integer, ByVal descripcion As String) As Com.Alvozo.LogicaNegocio.DsAgenteGenerador Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAgenteGenerador.ConsultarAgenteGeneradorPoridEmpresaAnddescripcionValidarNombre

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim comando As String
            Dim ds As New DsAgenteGenerador
            Dim dt As DataSet
            Dim param As Com.Alvozo.AccesoDatos.CmdParameter()

            comando = "SELECT * FROM AgenteGenerador WHERE idEmpresa = @idEmpresa " & " AND nombreAgente = @descripcion"

            dt = New DataSet

            ReDim param(1)

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@descripcion", descripcion)

            db.ExecuteQuery(dt, comando, CommandType.Text, param)

            CType(ds.TblAgenteGenerador, DataTable).Merge(dt.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Looks up an agent by exact codigo within a company. Saves store an empty codigo as NULL,
        ''' and "codigo = ''" never matches NULL, so passing "" finds none of the agents that were
        ''' saved without a code.
        ''' </summary>
        Public Function ConsultarAgenteGeneradorPoridEmpresaAndcodigo(ByVal idEmpresa As Integer, ByVal codigo As String) As Com.Alvozo.LogicaNegocio.DsAgenteGenerador Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAgenteGenerador.ConsultarAgenteGeneradorPoridEmpresaAndcodigo

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim comando As String
            Dim ds As New DsAgenteGenerador
            Dim dt As DataSet
            Dim param As Com.Alvozo.AccesoDatos.CmdParameter()

            comando = "SELECT * FROM AgenteGenerador WHERE idEmpresa = @idEmpresa " & " AND codigo = @codigo "

            dt = New DataSet

            ReDim param(1)

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@codigo", codigo)

            db.ExecuteQuery(dt, comando, CommandType.Text, param)

            CType(ds.TblAgenteGenerador, DataTable).Merge(dt.Tables(0))

            Return ds
        End Function
        ''' <summary>
        ''' Requires both keys to match, so an agent id that belongs to another company yields an
        ''' empty table.
        ''' </summary>
        Public Function ConsultarAgenteGeneradorPoridAgenteAndidEmpresa(ByVal idAgente As Integer, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsAgenteGenerador Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAgenteGenerador.ConsultarAgenteGeneradorPoridAgenteAndidEmpresa

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim comando As String
            Dim ds As New DsAgenteGenerador
            Dim dt As DataSet
            Dim param As Com.Alvozo.AccesoDatos.CmdParameter()

            comando = "SELECT * FROM AgenteGenerador WHERE idAgente = @idAgente " & " AND idEmpresa = @idEmpresa"

            dt = New DataSet

            ReDim param(1)

            param(0) = New CmdParameter("@idAgente", idAgente)
            param(1) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(dt, comando, CommandType.Text, param)

            CType(ds.TblAgenteGenerador, DataTable).Merge(dt.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Only row 0 of TblAgenteGenerador is considered, so the table must hold at least one row
        ''' and any further rows are ignored. A null or non-positive idAgente inserts and a positive
        ''' one updates: idAgente 0 inserts, 17 updates row 17. Either way it returns the agent's
        ''' key.
        ''' </summary>
        Public Function GuardarAgenteGenerador(ByVal agenteGenerador As DsAgenteGenerador, ByVal db As AccesoDatos.IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAgenteGenerador.GuardarAgenteGenerador

            ' Null is checked first because reading a null column through the typed accessor
            ' throws instead of returning 0.
            If Not agenteGenerador.TblAgenteGenerador(0).IsidAgenteNull Then
                If agenteGenerador.TblAgenteGenerador(0).idAgente > 0 Then
                    Return Me.ActualizarAgenteGenerador(agenteGenerador, db)
                Else
                    Return Me.InsertarAgenteGenerador(agenteGenerador, db)
                End If
            Else
                Return Me.InsertarAgenteGenerador(agenteGenerador, db)
            End If

        End Function

        ''' <summary>
        ''' Inserts row 0 and returns the generated key. The batch ends with SELECT
        ''' SCOPE_IDENTITY(), so ExecuteScalar returns the identity created by this INSERT.
        ''' </summary>
        Private Function InsertarAgenteGenerador(ByVal agenteGenerador As DsAgenteGenerador, ByVal db As AccesoDatos.IDataBase) As Integer

            Dim id As Integer
            Dim comando As String
            Dim param() As AccesoDatos.CmdParameter

            comando = "INSERT INTO AgenteGenerador " & _
                      "(" & _
                      "	idEmpresa," & _
                      "	nombreAgente," & _
                      "	descripcionAgente," & _
                      "	interno," & _
                      "	codigo" & _
                      ")" & _
                      " VALUES(" & _
                      "	@idEmpresa," & _
                      "	@nombreAgente," & _
                      "	@descripcionAgente," & _
                      "	@interno," & _
                      "	@codigo" & _
                      "); " & _
                      "SELECT SCOPE_IDENTITY(); "

            ' Five parameters, indexes 0 to 4, in the order of the column list.
            ReDim param(4)

            param(0) = New AccesoDatos.CmdParameter("@idEmpresa", agenteGenerador.TblAgenteGenerador(0).idEmpresa)
            param(1) = New AccesoDatos.CmdParameter("@nombreAgente", agenteGenerador.TblAgenteGenerador(0).nombreAgente)
            param(2) = New AccesoDatos.CmdParameter("@descripcionAgente", agenteGenerador.TblAgenteGenerador(0).descripcionAgente)
            param(3) = New AccesoDatos.CmdParameter("@interno", agenteGenerador.TblAgenteGenerador(0).interno)

            ' An empty codigo is written as NULL rather than as an empty string; the same rule
            ' applies on update.
            If agenteGenerador.TblAgenteGenerador(0).codigo = "" Then
                param(4) = New AccesoDatos.CmdParameter("@codigo", DBNull.Value)
            Else
                param(4) = New AccesoDatos.CmdParameter("@codigo", agenteGenerador.TblAgenteGenerador(0).codigo)
            End If

            ' The scalar result is converted to Integer by VB's implicit conversion.
            id = db.ExecuteScalar(comando, CommandType.Text, param)

            ' Writing the new key back into row 0 means that a later save of the same dataset
            ' takes the update path instead of inserting a duplicate.
            agenteGenerador.TblAgenteGenerador(0).idAgente = id

            Return id

        End Function

        ''' <summary>
        ''' Overwrites all five data columns of the row whose idAgente matches row 0's. It returns
        ''' that existing idAgente rather than an affected-row count, so it returns the id even when
        ''' no row matched.
        ''' </summary>
        Private Function ActualizarAgenteGenerador(ByVal agenteGenerador As DsAgenteGenerador, ByVal db As AccesoDatos.IDataBase) As Integer

            Dim comando As String
            Dim param() As AccesoDatos.CmdParameter

            comando = "UPDATE " & _
                      "AgenteGenerador " & _
                      "SET " & _
                      "idEmpresa = @idEmpresa, " & _
                      "nombreAgente = @nombreAgente, " & _
                      "descripcionAgente = @descripcionAgente, " & _
                      "interno = @interno, " & _
                      "codigo = @codigo " & _
                      "WHERE " & _
                      "idAgente = @idAgente"


            ' Six parameters: the key at index 0, then the five SET columns.
            ReDim param(5)

            param(0) = New AccesoDatos.CmdParameter("@idAgente", agenteGenerador.TblAgenteGenerador(0).idAgente)
            param(1) = New AccesoDatos.CmdParameter("@idEmpresa", agenteGenerador.TblAgenteGenerador(0).idEmpresa)
            param(2) = New AccesoDatos.CmdParameter("@nombreAgente", agenteGenerador.TblAgenteGenerador(0).nombreAgente)
            param(3) = New AccesoDatos.CmdParameter("@descripcionAgente", agenteGenerador.TblAgenteGenerador(0).descripcionAgente)
            param(4) = New AccesoDatos.CmdParameter("@interno", agenteGenerador.TblAgenteGenerador(0).interno)

            If agenteGenerador.TblAgenteGenerador(0).codigo = "" Then
                param(5) = New AccesoDatos.CmdParameter("@codigo", DBNull.Value)
            Else
                param(5) = New AccesoDatos.CmdParameter("@codigo", agenteGenerador.TblAgenteGenerador(0).codigo)
            End If

            ' ExecuteCommand's return value is ignored.
            db.ExecuteCommand(comando, CommandType.Text, param)

            Return agenteGenerador.TblAgenteGenerador(0).idAgente
        End Function
        ''' <summary>
        ''' Deletes by key using the caller's database object. It does not check for references; the
        ''' two count methods below report them.
        ''' </summary>
        Public Sub EliminarAgente(ByVal id As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAgenteGenerador.EliminarAgente
            Dim comando As String
            Dim param() As AccesoDatos.CmdParameter

            comando = "DELETE FROM AgenteGenerador WHERE idAgente = @idAgente"

            ReDim param(0)

            param(0) = New CmdParameter("@idAgente", id)

            db.ExecuteCommand(comando, CommandType.Text, param)
        End Sub
        ''' <summary>
        ''' Counts EstudioAmenazaAgente rows that reference the agent; 0 means that table holds
        ''' none.
        ''' </summary>
        Public Function ContarAgenteGeneradorEnEstudioAmenazaAgente(ByVal id As Integer) As Integer Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAgenteGenerador.ContarAgenteGeneradorEnEstudioAmenazaAgente
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim comando As String
            Dim param() As CmdParameter

            comando = "SELECT COUNT(*)" & _
                      " FROM EstudioAmenazaAgente " & _
                      "WHERE idAgente = @idAgente"

            ReDim param(0)

            param(0) = New CmdParameter("@idAgente", id)

            ' The COUNT(*) scalar is converted implicitly to the Integer return type.
            Return db.ExecuteScalar(comando, CommandType.Text, param)
        End Function
        ''' <summary>
        ''' Counts Segmento rows that reference the agent, in the same way as the count above.
        ''' </summary>
        Public Function ContarAgenteGeneradorEnSegmento(ByVal id As Integer) As Integer Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAgenteGenerador.ContarAgenteGeneradorEnSegmento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim comando As String
            Dim param() As CmdParameter

            comando = "SELECT COUNT(*)" & _
                      " FROM Segmento " & _
                      "WHERE idAgente = @idAgente"

            ReDim param(0)

            param(0) = New CmdParameter("@idAgente", id)

            Return db.ExecuteScalar(comando, CommandType.Text, param)
        End Function

        ''' <summary>
        ''' Resolves a segment's agent through the join and returns only idAgente and nombreAgente.
        ''' The other columns of the merged row stay null, and an unknown segment yields an empty
        ''' table.
        ''' </summary>
        Public Function ObtenerNombreAgentePorIdSegmento(ByVal idSegmento As Integer) As DsAgenteGenerador Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAgenteGenerador.ObtenerNombreAgentePorIdSegmento

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim comando As String
            Dim ds As New DsAgenteGenerador
            Dim dt As DataSet
            Dim param As Com.Alvozo.AccesoDatos.CmdParameter()

            comando = "SELECT a.idAgente, a.nombreAgente FROM Segmento s, AgenteGenerador a WHERE s.idSegmento = @idSegmento AND s.idAgente = a.idAgente "

            dt = New DataSet

            ReDim param(0)

            param(0) = New CmdParameter("@idSegmento", idSegmento)

            db.ExecuteQuery(dt, comando, CommandType.Text, param)

            CType(ds.TblAgenteGenerador, DataTable).Merge(dt.Tables(0))

            Return ds

        End Function

    End Class
End Namespace
