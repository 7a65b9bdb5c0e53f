' Saves, deletes and queries rows of the ActivoImpactado table through an IDataBase abstraction,
' using a typed DsActivoImpactado dataset as the carrier. GuardarActivoImpactado reads only the
' first row of that dataset and sends it either to an insert or to an update, depending on its
' idActivo. Save and delete run on the IDataBase the caller passes in. The query and count methods
' get their own instance from LocalizadorAccesoDatos. Each query fills an untyped DataSet and
' merges its first table into a new typed dataset. The count method reports how many
' EstudioAmenazaActivo rows refer to a given asset.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
''' <summary>
''' Data access class for impacted assets, with one SQL statement per operation and all values
''' passed as named parameters.
''' </summary>
Public Class DaoActivoImpactado
    Implements IDaoActivoImpactado

#Region "[ Guardadr Activo Impactado ]"
    ''' <summary>
    ''' Metodo que se encarga de guardar el activo impactado
    ''' </summary>
    ''' <param name="activoImpactado"></param>
    Public Function GuardarActivoImpactado(ByVal activoImpactado As DsActivoImpactado, ByVal db As IDataBase) As Integer Implements IDaoActivoImpactado.GuardarActivoImpactado
        ' Only row 0 is examined, and any other rows are ignored. A null id or an id of 0 or below
        ' goes to the insert path, while an id such as 17 goes to the update path.
        If Not activoImpactado.TblActivoImpactado(0).IsidActivoNull Then
            If activoImpactado.TblActivoImpactado(0).idActivo > 0 Then
                Return ActualizarActivoImpactado(activoImpactado, db)
            Else
                Return InsertarActivoImpactado(activoImpactado, db)
            End If
        Else
            Return InsertarActivoImpactado(activoImpactado, db)
        End If
    End Function
    ''' <summary>
    ''' Metodo que se encarga de insertar el activo impactado
    ''' </summary>
    ''' <param name="activoImpactado"></param>
    Private Function InsertarActivoImpactado(ByVal activoImpactado As DsActivoImpactado, ByVal db As IDataBase) As Integer
        ' The insert and the SCOPE_IDENTITY select run as one batch, so ExecuteScalar returns the
        ' identity just generated. idActivo is left out of the column list because the database
        ' assigns it.
        Dim sql As String = "INSERT INTO ActivoImpactado (" & _
                                "	idEmpresa," & _
                                "	descripcionActivo," & _
                                "	valorActivo) " & _
                                "VALUES(" & _
                                "	@idEmpresa," & _
                                "	@descripcionActivo," & _
                                "	@valorActivo); " & _
                                "SELECT SCOPE_IDENTITY(); "

        ' A bound of 2 gives three slots, indexes 0 to 2, one for each placeholder in the
        ' statement.
        Dim parms(2) As CmdParameter

        parms(0) = New CmdParameter("@idEmpresa", activoImpactado.TblActivoImpactado(0).idEmpresa)
        parms(1) = New CmdParameter("@descripcionActivo", activoImpactado.TblActivoImpactado(0).descripcionActivo)
        parms(2) = New CmdParameter("@valorActivo", activoImpactado.TblActivoImpactado(0).valorActivo)

        ' The scalar result is converted to Integer when it is assigned.
        Dim resultado As Integer = db.ExecuteScalar(sql, CommandType.Text, parms)
        ' Writing the new key back into the row means that saving the same dataset again takes the
        ' update path instead of inserting a duplicate.
        activoImpactado.TblActivoImpactado(0).idActivo = resultado
        Return resultado
    End Function
    ''' <summary>
    ''' Metodo que se encarga de actualizar el activo impactado
    ''' </summary>
    ''' <param name="activoImpactado"></param>
    Private Function ActualizarActivoImpactado(ByVal activoImpactado As DsActivoImpactado, ByVal db As IDataBase) As Integer
        ' Every editable column is overwritten, including idEmpresa. If no row has the given
        ' idActivo, nothing changes and no error is raised here.
        Dim sql As String = "UPDATE ActivoImpactado SET " & _
                                "idEmpresa = @idEmpresa, " & _
                                "descripcionActivo = @descripcionActivo, " & _
                                "valorActivo = @valorActivo " & _
                                "WHERE " & _
                                "idActivo = @idActivo"

        ' A bound of 3 gives four slots, because the update also needs @idActivo for the WHERE
        ' clause.
        Dim parms(3) As CmdParameter


        parms(0) = New CmdParameter("@idActivo", activoImpactado.TblActivoImpactado(0).idActivo)
        parms(1) = New CmdParameter("@idEmpresa", activoImpactado.TblActivoImpactado(0).idEmpresa)
        parms(2) = New CmdParameter("@descripcionActivo", activoImpactado.TblActivoImpactado(0).descripcionActivo)
        parms(3) = New CmdParameter("@valorActivo", activoImpactado.TblActivoImpactado(0).valorActivo)

        db.ExecuteCommand(sql, CommandType.Text, parms)
        ' Returns the id taken from the row, not the number of affected rows, so the result is the
        ' same whether or not a row matched.
        Return activoImpactado.TblActivoImpactado(0).idActivo
    End Function
#End Region

#Region "[ Consultadr Activo Impactado ]"
    ''' <summary>
    ''' Metodo que se encarga de consultar el activo impactado por id activo impactado
    ''' </summary>
    '''  <returns>DsActivoImpactado</returns>
    Public Function ConsultarActivoImpactadoPoridActivo(ByVal idActivo As Integer) As DsActivoImpactado Implements IDaoActivoImpactado.ConsultarActivoImpactadoPoridActivo
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' SELECT * returns every column, so the merge below can match them by name to the columns
        ' of the typed table.
        Dim consulta As String = "SELECT * FROM ActivoImpactado WHERE idActivo = @idActivo "

        Dim ds As New DsActivoImpactado
        Dim tmp As New DataSet
        Dim prms(0) As CmdParameter

        prms(0) = New CmdParameter("@idActivo", idActivo)

        ' The rows land in an untyped DataSet first, and Merge then copies Tables(0) into the
        ' typed table. If nothing matches, the method returns a dataset with an empty
        ' TblActivoImpactado.
        db.ExecuteQuery(tmp, consulta, CommandType.Text, prms)
        ds.TblActivoImpactado.Merge(tmp.Tables(0))
        Return ds
    End Function
    ''' <summary>
    ''' Metodo que se encarga de consultar el activo impactado por id empresa
    ''' </summary>
    ''' <param name="idEmpresa"></param>
    '''  <returns>DsActivoImpactado</returns>
    Public Function ConsultarActivoImpactadoPoridEmpresa(ByVal idEmpresa As Integer) As DsActivoImpactado Implements IDaoActivoImpactado.ConsultarActivoImpactadoPoridEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Returns all assets of one company, which may be zero rows or many.
        Dim consulta As String = "SELECT * FROM ActivoImpactado WHERE idEmpresa = @idEmpresa "

        Dim ds As New DsActivoImpactado
        Dim tmp As New DataSet
        Dim prms(0) As CmdParameter

        prms(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(tmp, consulta, CommandType.Text, prms)
        ds.TblActivoImpactado.Merge(tmp.Tables(0))
        Return ds
    End Function
    ''' <summary>
    ''' Metodo que se encarga de consultar el activo impactado por el id empresa and descripcion del activo impactado like
    ''' </summary>
    ''' <param name="idEmpresa"></param>
    ''' <param name="descripcionActivo"></param>
    '''  <returns>DsActivoImpactado</returns>
    Public Function ConsultarActivoImpactadoPoridEmpresaAnddescripcionActivo(ByVal idEmpresa As Integer, ByVal descripcionActivo As String) As DsActivoImpactado Implements IDaoActivoImpactado.ConsultarActivoImpactadoPoridEmpresaAnddescripcionActivo
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Combines an exact company filter with a pattern match on the description.
        Dim consulta As String = "SELECT * FROM ActivoImpactado WHERE idEmpresa = @idEmpresa  AND descripcionActivo like @descripcionActivo "

        Dim ds As New DsActivoImpactado
        Dim tmp As New DataSet
        Dim prms(1) As CmdParameter

        prms(0) = New CmdParameter("@idEmpresa", idEmpresa)
        ' Wrapping the text in % turns it into a contains search. For example, "serv" becomes
        ' "%serv%" and matches "Servidor web". An empty string becomes "%%" and matches every row
        ' of the company whose description is not null.
        prms(1) = New CmdParameter("@descripcionActivo", "%" & descripcionActivo & "%")

        db.ExecuteQuery(tmp, consulta, CommandType.Text, prms)
        ds.TblActivoImpactado.Merge(tmp.Tables(0))
        Return ds
    End Function
    ''' <summary>
    ''' Metodo que se encarga de consultar el activo impactado por el id empresa and id activo
    ''' </summary>
    ''' <param name="idActivo"></param>
    ''' <param name="idEmpresa"></param>
    '''  <returns>DsActivoImpactado</returns>
    Public Function ConsultarActivoImpactadoPoridActivoAndidEmpresa(ByVal idActivo As Integer, ByVal idEmpresa As Integer) As DsActivoImpactado Implements IDaoActivoImpactado.ConsultarActivoImpactadoPoridActivoAndidEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Both conditions must hold, so an id that exists but belongs to another company yields an
        ' empty table.
        Dim consulta As String = "SELECT * FROM ActivoImpactado WHERE idActivo = @idActivo  AND idEmpresa = @idEmpresa "

        Dim ds As New DsActivoImpactado
        Dim tmp As New DataSet
        Dim prms(1) As CmdParameter

        prms(0) = New CmdParameter("@idActivo", idActivo)
        prms(1) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(tmp, consulta, CommandType.Text, prms)
        ds.TblActivoImpactado.Merge(tmp.Tables(0))
        Return ds
    End Function
#End Region

#Region "[ Eliminar Activo Impactado ]"
    ''' <summary>
    ''' Metodo que se encarga de eliminar el activo impactado
    ''' </summary>
    ''' <param name="id"></param>
    Public Sub EliminarActivoImpactado(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoActivoImpactado.EliminarActivoImpactado


        ' Removes the row by id only, with no company filter. If the id does not exist, nothing is
        ' deleted.
        Dim sql As String = "DELETE FROM ActivoImpactado " & _
                            "WHERE " & _
                            "idActivo = @idActivo"

        ' A single parameter, in slot 0.
        Dim parms(0) As CmdParameter

        parms(0) = New CmdParameter("@idActivo", id)

        ' Uses the caller's IDataBase, so the delete runs on the same connection as any other work
        ' the caller performs with it.
        db.ExecuteCommand(sql, CommandType.Text, parms)

    End Sub
#End Region

#Region "[ Consultar Activo Impactado en estudio de amenaza activo ]"
    ''' <summary>
    ''' Metodo que se encarga de consultar el activo impactado en estudio de amenaza activo
    ''' </summary>
    ''' <param name="id"></param>
    Public Function ContarActivoImpactadoEnEstudioAmenazaActivo(ByVal id As Integer) As Integer Implements IDaoActivoImpactado.ContarActivoImpactadoEnEstudioAmenazaActivo
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Counts references from EstudioAmenazaActivo to the given asset, which lets a caller see
        ' whether the asset is still in use before deleting it.
        Dim sql As String = "SELECT COUNT(*) FROM EstudioAmenazaActivo WHERE idActivo = @idActivo"

        Dim prms(0) As CmdParameter
        prms(0) = New CmdParameter("@idActivo", id)

        ' COUNT(*) always returns one row, so the result is 0 when there are no references, not
        ' null.
        Dim resultado As Integer = db.ExecuteScalar(sql, CommandType.Text, prms)

        Return resultado
    End Function
#End Region

End Class
End Namespace
