' Reads and edits each company's threat-occurrence frequencies (FrecuenciaOcurrenciaEmpresa). Each
' frequency is tied to a probability level and to two DescripcionModificada texts. Query methods
' get their database from LocalizadorAccesoDatos and merge table 0 into
' TblFrecuenciaOcurrenciaEmpresa of a new DsFrecuenciaOcurrencia. Write methods take the caller's
' IDataBase. Saving only ever updates existing rows: times per year through
' GuardarFrecuenciaAmenaza, and the frequency label through ActualizarDescripcionFrecuencia.
' Nothing here inserts or deletes frequencies.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports System.Data

Namespace ConfiguracionElementoSGR
    Public Class DaoFrecuenciaAmenaza
        Implements IDaoFrecuenciaAmenaza

#Region "Consultar"

        ''' <summary>
        ''' Uses implicit comma joins, where each WHERE clause acts as a join condition. The
        ''' company's frequencies are linked to the company's own ProbabilidadEmpresa row, and
        ''' probabilities are kept only if they belong to the company's current method (p.idMetodo =
        ''' e.idMetodo). DescripcionModificada is joined twice: d gives the probability label and df
        ''' gives the frequency label. This is why the two text columns are aliased Probabilidad and
        ''' Frecuencia.
        ''' </summary>
        Public Function ConsultarFrecuenciaAmenaza(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsFrecuenciaOcurrencia Implements IDaoFrecuenciaAmenaza.ConsultarFrecuenciaAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT foe.*, df.texto as Frecuencia, p.valorProbabilidad, d.texto as Probabilidad FROM FrecuenciaOcurrenciaEmpresa foe, Probabilidad p, " & _
                                " ProbabilidadEmpresa pe, MetodoEvaluacion m, DescripcionModificada d, DescripcionModificada df, Empresa e WHERE foe.idEmpresa = @idEmpresa AND" & _
                                " pe.idProbabilidad = p.IdProbabilidad AND pe.idEmpresa = foe.idEmpresa AND foe.idProbabilidad = pe.idProbabilidad AND" & _
                                " m.idMetodo = p.idMetodo AND p.idMetodo = e.idMetodo AND pe.idDescripcion = d.idDescripcion AND foe.idDescripcion = df.idDescripcion AND e.idEmpresa = foe.idEmpresa"

            Dim ds As New DsFrecuenciaOcurrencia
            Dim dsTemp As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(dsTemp, sql, System.Data.CommandType.Text, params)
            ds.TblFrecuenciaOcurrenciaEmpresa.Merge(dsTemp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Fetches one frequency by id with the same labels and probability value. Unlike
        ''' ConsultarFrecuenciaAmenaza, it does not check the company's evaluation method. The
        ''' company link comes from pe.idEmpresa = foe.idEmpresa.
        ''' </summary>
        Public Function ConsultarFrecuenciaAmenazaPoridFrecuencia(ByVal IdFrecuencia As Integer) As Com.Alvozo.LogicaNegocio.DsFrecuenciaOcurrencia Implements IDaoFrecuenciaAmenaza.ConsultarFrecuenciaAmenazaPoridFrecuencia
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT foe.*, d.texto as Probabilidad, df.texto as Frecuencia, foe.idProbabilidad, p.valorProbabilidad " & _
                                " FROM FrecuenciaOcurrenciaEmpresa foe,ProbabilidadEmpresa pe, Probabilidad p, DescripcionModificada d, DescripcionModificada df" & _
                                " WHERE foe.idFrecuencia = @idFrecuencia AND foe.idDescripcion = df.idDescripcion AND pe.idProbabilidad = foe.idProbabilidad AND d.idDescripcion = pe.idDescripcion AND pe.idEmpresa = foe.idEmpresa" & _
                                " AND foe.idProbabilidad= p.idProbabilidad"

            Dim ds As New DsFrecuenciaOcurrencia
            Dim dsTemp As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idFrecuencia", IdFrecuencia)

            db.ExecuteQuery(dsTemp, sql, System.Data.CommandType.Text, params)
            ds.TblFrecuenciaOcurrenciaEmpresa.Merge(dsTemp.Tables(0))

            Return ds
        End Function


#End Region

#Region "Guardar"


        ''' <summary>
        ''' Only a row 0 with a non-null, positive idFrecuencia is written. In every other case no
        ''' branch returns, so the function yields the Integer default 0 and changes nothing. A 0
        ''' result therefore means nothing was saved, for example for a new row without an id.
        ''' </summary>
        Public Function GuardarFrecuenciaAmenaza(ByVal frecuenciaA As Com.Alvozo.LogicaNegocio.DsFrecuenciaOcurrencia, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer Implements IDaoFrecuenciaAmenaza.GuardarFrecuenciaAmenaza
            If Not frecuenciaA.TblFrecuenciaOcurrenciaEmpresa(0).IsidFrecuenciaNull Then
                If frecuenciaA.TblFrecuenciaOcurrenciaEmpresa(0).idFrecuencia > 0 Then

                    Return ActualizarFrecuenciaAmenaza(frecuenciaA, db)
                End If

            End If
        End Function

        ''' <summary>
        ''' Updates only numeroVecesAno by primary key and returns the same idFrecuencia. The label
        ''' and probability link are left unchanged.
        ''' </summary>
        Private Function ActualizarFrecuenciaAmenaza(ByVal frecuenciaA As Com.Alvozo.LogicaNegocio.DsFrecuenciaOcurrencia, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer
            Dim sqlUp As String
            Dim params(1) As CmdParameter

            sqlUp = "UPDATE FrecuenciaOcurrenciaEmpresa SET numeroVecesAno = @numeroVecesAno WHERE idFrecuencia = @idFrecuencia"

            params(0) = New CmdParameter("@idFrecuencia", frecuenciaA.TblFrecuenciaOcurrenciaEmpresa(0).idFrecuencia)
            params(1) = New CmdParameter("@numeroVecesAno", frecuenciaA.TblFrecuenciaOcurrenciaEmpresa(0).numeroVecesAno)

            db.ExecuteCommand(sqlUp, CommandType.Text, params)

            Return frecuenciaA.TblFrecuenciaOcurrenciaEmpresa(0).idFrecuencia
        End Function
#End Region

        ''' <summary>
        ''' Finds the company's frequency whose label equals Frecuencia exactly, limited to
        ''' probabilities of the company's current method. Only the id columns are selected, so
        ''' label and value fields stay empty in the returned rows. An empty table means the label
        ''' is not in use for this company.
        ''' </summary>
        Function ConsultarFrecuenciaOcurrenciaPordescripcionFrecuencia(ByVal idEmpresa As Integer, ByVal Frecuencia As String) As Com.Alvozo.LogicaNegocio.DsFrecuenciaOcurrencia Implements IDaoFrecuenciaAmenaza.ConsultarFrecuenciaOcurrenciaPordescripcionFrecuencia
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT  f.idFrecuencia, f.idEmpresa, f.idDescripcion, p.idProbabilidad FROM FrecuenciaOcurrenciaEmpresa f, Probabilidad p," & _
                                " Empresa e, ProbabilidadEmpresa pe, DescripcionModificada dm WHERE f.idEmpresa = @idEmpresa AND f.idEmpresa = e.idEmpresa AND f.idDescripcion = dm.idDescripcion AND" & _
                                " dm.texto = @Frecuencia AND p.idMetodo = e.idMetodo AND p.idProbabilidad = pe.idProbabilidad AND f.idProbabilidad = p.idProbabilidad AND pe.idEmpresa = e.idEmpresa"


            Dim ds As New DsFrecuenciaOcurrencia
            Dim dsTemp As New DataSet

            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@Frecuencia", Frecuencia)
            db.ExecuteQuery(dsTemp, sql, System.Data.CommandType.Text, params)
            ds.TblFrecuenciaOcurrenciaEmpresa.Merge(dsTemp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Rewrites the shared DescripcionModificada text that row 0 points to with its Frecuencia
        ''' value, then returns idDescripcion rather than idFrecuencia. Any other row that uses the
        ''' same idDescripcion shows the new label too.
        ''' </summary>
        Function ActualizarDescripcionFrecuencia(ByVal frecuenciaA As Com.Alvozo.LogicaNegocio.DsFrecuenciaOcurrencia, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer Implements IDaoFrecuenciaAmenaza.ActualizarDescripcionFrecuencia
            Dim sqlUp As String
            Dim params(1) As CmdParameter

            sqlUp = "UPDATE DescripcionModificada SET texto = @Frecuencia WHERE idDescripcion = @idDescripcion"

            params(0) = New CmdParameter("@Frecuencia", frecuenciaA.TblFrecuenciaOcurrenciaEmpresa(0).Frecuencia)
            params(1) = New CmdParameter("@idDescripcion", frecuenciaA.TblFrecuenciaOcurrenciaEmpresa(0).idDescripcion)

            db.ExecuteCommand(sqlUp, CommandType.Text, params)

            Return frecuenciaA.TblFrecuenciaOcurrenciaEmpresa(0).idDescripcion

        End Function

    End Class
End Namespace
