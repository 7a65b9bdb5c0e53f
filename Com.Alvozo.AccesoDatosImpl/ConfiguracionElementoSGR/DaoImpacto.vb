' Reads and writes a company's impact configuration and a study's impact ranges. The query methods
' get an IDataBase from LocalizadorAccesoDatos, run parameterized SQL into a plain DataSet and
' merge its first table into a typed dataset, which they return. The writing methods, and
' ConsultarRangosImpactoPorIdEstudio, use the IDataBase the caller passes in, so a series of calls
' such as deleting a study's ranges and saving new ones all run on the instance the caller
' chooses. Impact text lives in DescripcionModificada, so editing an impact changes that shared
' text rather than the Impacto row.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
Public Class DaoImpacto
    Implements IDaoImpacto

    Public Function ConsultarImpacto(ByVal idEmpresa As Integer) As DsImpacto Implements IDaoImpacto.ConsultarImpacto
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The join keeps only this company's ImpactoEmpresa rows whose Impacto belongs to the
        ' company's own idMetodo, so impacts of other methods are left out even if they are
        ' linked. Rows come out lowest valorImpacto first.
        Dim sql As String = "SELECT    ie.idImpactoEmpresa, d.texto, i.valorImpacto, ie.idDescripcion, i.idImpacto " + _
                                "FROM  DescripcionModificada d, ImpactoEmpresa ie, Impacto i, Empresa e " + _
                                "WHERE(ie.idDescripcion = d.idDescripcion)AND ie.idImpacto = i.idImpacto AND i.idMetodo = e.idMetodo " + _
                                "AND ie.idEmpresa = e.idEmpresa AND ie.idEmpresa = @idEmpresa ORDER BY i.valorImpacto ASC"

        Dim ds As New DsImpacto
        Dim dsRes As New DataSet

        Dim parameters(0) As CmdParameter

        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)


        db.ExecuteQuery(dsRes, sql, CommandType.Text, parameters)
        ' Only the first result table is used; Merge copies its rows into TblImpacto so callers
        ' receive typed rows.
        ds.TblImpacto.Merge(dsRes.Tables(0))

        Return ds
    End Function

    Public Function ConsultarImpactoDescendiente(ByVal idEmpresa As Integer) As DsImpacto Implements IDaoImpacto.ConsultarImpactoDescendiente
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Same query as ConsultarImpacto except for the order: highest valorImpacto first, for
        ' example values 5, 3, 1 instead of 1, 3, 5.
        Dim sql As String = "SELECT    ie.idImpactoEmpresa, d.texto, i.valorImpacto, ie.idDescripcion, i.idImpacto " + _
                                "FROM  DescripcionModificada d, ImpactoEmpresa ie, Impacto i, Empresa e " + _
                                "WHERE(ie.idDescripcion = d.idDescripcion)AND ie.idImpacto = i.idImpacto AND i.idMetodo = e.idMetodo " + _
                                "AND ie.idEmpresa = e.idEmpresa AND ie.idEmpresa = @idEmpresa ORDER BY i.valorImpacto DESC"

        Dim ds As New DsImpacto
        Dim dsRes As New DataSet

        Dim parameters(0) As CmdParameter

        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)


        db.ExecuteQuery(dsRes, sql, CommandType.Text, parameters)
        ds.TblImpacto.Merge(dsRes.Tables(0))

        Return ds
    End Function

    Public Function ActualizarImpacto(ByVal fila As DsImpacto.TblImpactoRow, ByVal db As IDataBase) As Object Implements IDaoImpacto.ActualizarImpacto
        ' Only the description text changes; valorImpacto and the ImpactoEmpresa link stay as they
        ' are.
        Dim sql As String = "UPDATE DescripcionModificada SET texto = @texto WHERE idDescripcion = @idDescripcion"

        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idDescripcion", fila.idDescripcion)
        parameters(1) = New CmdParameter("@texto", fila.texto)

        db.ExecuteCommand(sql, CommandType.Text, parameters)

        Return fila

    End Function

    Public Function ConsultarImpactoPordescripcionImpactoAndidEmpresa(ByVal idEmpresa As Integer, ByVal texto As String) As DsImpacto Implements IDaoImpacto.ConsultarImpactoPordescripcionImpactoAndidEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        'se consulta los tres campos para determinar si existe esa el impacto y ese valor asignado ahi
        'esta consulta se utiliza para no repetir los valores de impacto por metodo en impacto empresa
        'No repetir = validar que ese impacto no tenga asociado ese valor en el metodo de calificacion
        Dim sql As String = "SELECT ie.* FROM ImpactoEmpresa ie,DescripcionModificada dm, Impacto i, Empresa e " + _
                            "WHERE ie.idEmpresa = @idEmpresa AND dm.idEmpresa = ie.idEmpresa AND dm.idDescripcion = ie.idDescripcion " + _
                            "AND i.idImpacto = ie.idImpacto AND e.idEmpresa = ie.idEmpresa AND i.idMetodo = e.idMetodo AND dm.texto = @texto "

        Dim ds As New DsImpacto
        Dim dsRes As New DataSet

        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@texto", texto)

        db.ExecuteQuery(dsRes, sql, CommandType.Text, parameters)
        ds.TblImpacto.Merge(dsRes.Tables(0))

        Return ds
    End Function

    Public Function consultarImpactoCategoria() As DsImpacto Implements IDaoImpacto.consultarImpactoCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String

        ' Lists the impact categories with no company filter, ordered by valor; the rows come from
        ' ImpactoCategoriaRiesgo but are merged into TblImpacto.
        sql = "SELECT idImpactoCategoria,textoImpactoCategoria,valor FROM ImpactoCategoriaRiesgo ORDER BY valor "


        Dim ds As New DsImpacto
        Dim dsCate As New DataSet

        db.ExecuteQuery(dsCate, sql, CommandType.Text)

        ds.TblImpacto.Merge(dsCate.Tables(0))

        Return ds

    End Function

    Public Function guardarRangoImpacto(ByVal rango As DsRangoImpacto.TblRangoImpactoRow, ByVal db As IDataBase) As Integer Implements IDaoImpacto.guardarRangoImpacto
        Dim idRango As Integer

        ' SCOPE_IDENTITY in the same batch returns the key generated by this insert, and
        ' ExecuteScalar reads it as the single result.
        Dim sql = "INSERT INTO RangoImpacto (	valorDe, valorHasta, idEstudio,idImpactoCategoria) VALUES(@valorDe, @valorHasta, @idEstudio, @idImpactoCategoria); SELECT SCOPE_IDENTITY(); "

        Dim parameters(3) As CmdParameter


        parameters(0) = New CmdParameter("@valorDe", rango.valorDe)
        parameters(1) = New CmdParameter("@valorHasta", rango.valorHasta)
        parameters(2) = New CmdParameter("@idEstudio", rango.idEstudio)
        parameters(3) = New CmdParameter("@idImpactoCategoria", rango.idImpactoCategoria)

        idRango = db.ExecuteScalar(sql, CommandType.Text, parameters)
        ' The new key is written back into the caller's row, so code that still holds the row sees
        ' its saved identity.
        rango.idRangoImpacto = idRango
        Return idRango
    End Function

    Public Function ConsultarRangosImpactoPorIdEstudio(ByVal idEstudio As Integer, ByVal db As IDataBase) As DsRangoImpacto Implements IDaoImpacto.ConsultarRangosImpactoPorIdEstudio
        ' Ranges come back sorted by their lower bound, so a range of 1 to 5 comes before 6 to 10
        ' and they read as an ascending scale.
        Dim sql = "SELECT idRangoImpacto,valorDe, valorHasta,idEstudio,idImpactoCategoria" + _
                  " FROM RangoImpacto" + _
                  " WHERE idEstudio=@idEstudio ORDER BY valorDe"

        Dim ds As New DsRangoImpacto
        Dim dsRes As New DataSet

        Dim parameters(0) As CmdParameter


        parameters(0) = New CmdParameter("@idEstudio", idEstudio)

        db.ExecuteQuery(dsRes, sql, CommandType.Text, parameters)
        ds.TblRangoImpacto.Merge(dsRes.Tables(0))

        Return ds
    End Function

    Public Sub EliminarRangosImpacto(ByVal idEstudio As Integer, ByVal db As IDataBase) Implements IDaoImpacto.EliminarRangosImpacto
        ' Removes every range of the study in one statement, whatever its category.
        Dim sql As String = "DELETE FROM RangoImpacto WHERE idEstudio = @idEstudio"
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    Public Function ConsultaRangosDeEvaluacion(ByVal idEstudio As Integer) As DsRangoImpacto Implements IDaoImpacto.ConsultaRangosDeEvaluacion
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String

        ' Each row pairs a range with its category text and porcentaje, highest category valor
        ' first. puntajeMaximo is the valorHasta of the study's range whose category has valor 5,
        ' repeated on every row. It is NULL when the study has no such range, and SQL Server
        ' rejects the query if the subquery finds more than one.
        sql = "SELECT ri.valorHasta,ri.valorDe, icr.textoImpactoCategoria, icr.porcentaje" + _
                ", (SELECT ri1.valorHasta FROM RangoImpacto ri1,ImpactoCategoriaRiesgo icr1" + _
                         " WHERE(ri1.idImpactoCategoria = icr1.idImpactoCategoria" + _
                         " And icr1.valor = 5) AND ri1.idEstudio=ri.idEstudio) AS puntajeMaximo" + _
                " FROM RangoImpacto ri, ImpactoCategoriaRiesgo icr" + _
                " WHERE(ri.idEstudio = @idEstudio)" + _
                " AND ri.idImpactoCategoria = icr.idImpactoCategoria" + _
                " ORDER BY icr.valor DESC"
        Dim ds As New DsRangoImpacto
        Dim dsRes As New DataSet

        Dim parameters(0) As CmdParameter


        parameters(0) = New CmdParameter("@idEstudio", idEstudio)

        db.ExecuteQuery(dsRes, sql, CommandType.Text, parameters)
        ds.TblRangoImpacto.Merge(dsRes.Tables(0))

        Return ds
    End Function


End Class
End Namespace
