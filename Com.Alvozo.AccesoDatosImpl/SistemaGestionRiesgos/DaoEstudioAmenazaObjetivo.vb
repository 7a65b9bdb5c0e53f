' Reads and writes the EstudioAmenazaObjetivo table, which links a study's scenario-objective to
' threats selected for that scenario. Each query follows the same pattern: it gets an IDataBase
' from LocalizadorAccesoDatos, runs parameterised SQL into a plain DataSet, and merges the first
' result table into a typed dataset for the caller. The insert and delete methods instead use the
' IDataBase the caller passes in, so several writes can share the caller's connection object. The
' insert writes the new identity back into the row, and the delete later keys on that same id.
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.DsEstudioAmenazaObjetivo
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio


Namespace SistemaGestionRiesgos
Public Class DaoEstudioAmenazaObjetivo
    Implements IDaoEstudioAmenazaObjetivo
    ''' <summary>
    ''' Returns how many links point at the given scenario-objective. COUNT(*) yields 0 when nothing
    ''' matches, and the scalar result is converted implicitly to Integer on return.
    ''' </summary>
    Public Function ContarEscenariosObjetivosEstudiosEnEstudioAmenazaObjetivo(ByVal idEscenarioObjetivoEstudio As Integer) As Integer Implements IDaoEstudioAmenazaObjetivo.ContarEscenariosObjetivosEstudiosEnEstudioAmenazaObjetivo
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Const sql As String = "SELECT COUNT(*) " & _
                 "FROM EstudioAmenazaObjetivo " & _
                 "WHERE " & _
                 "idEscenarioObjetivoEstudio = @idEscenarioObjetivoEstudio"

        Dim cmdParams As CmdParameter() = New CmdParameter(0) {}
        cmdParams(0) = New CmdParameter("@idEscenarioObjetivoEstudio", idEscenarioObjetivoEstudio)
        Return db.ExecuteScalar(sql, CommandType.Text, cmdParams)

    End Function

    Public Function ConsultarAmenazasPorIdEscenarioObjetivoEstudio(ByVal idEscenarioObjetivoEstudio As Integer) As DsEstudioAmenazaObjetivo Implements IDaoEstudioAmenazaObjetivo.ConsultarAmenazasPorIdEscenarioObjetivoEstudio
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Only threats whose EstudioAmenaza row has seleccion=1 are returned, and they come
        ' ordered by idAmenaza. Inner joins through EstudioAmenazaEscenario drop any link whose
        ' scenario or threat rows are missing.
        Const sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, eao.idEstudioAmenazaObjetivo," & _
                              "eao.idEstudioAmenazaEscenario, eao.idEscenarioObjetivoEstudio " & _
                              "FROM Amenaza a,EstudioAmenazaObjetivo eao,EstudioAmenazaEscenario eae, EstudioAmenaza ea " & _
                              "WHERE " & _
                              "eao.idEscenarioObjetivoEstudio = @idEscenarioObjetivoEstudio " & _
                              "AND eao.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario " & _
                              "AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                              "AND ea.seleccion=1 " & _
                              "AND ea.idAmenaza = a.idAmenaza " & _
                              "ORDER BY a.idAmenaza "
        Dim ds As New DsEstudioAmenazaObjetivo
        Dim dsTemporal As New DataSet

        Dim cmdParams As CmdParameter() = New CmdParameter(0) {}
        cmdParams(0) = New CmdParameter("@idEscenarioObjetivoEstudio", idEscenarioObjetivoEstudio)

        db.ExecuteQuery(dsTemporal, sql, System.Data.CommandType.Text, cmdParams)

        ' Merge matches columns by name, so the SELECT column names must match the typed
        ' TblEstudioAmenazaObjetivo columns. If nothing matches, the merged table is empty rather
        ' than Nothing.
        ds.TblEstudioAmenazaObjetivo.Merge(dsTemporal.Tables(0))

        Return ds

    End Function

    Sub InsertarRelacionObjetivoAmenazaEnEstudio(ByVal fila As TblEstudioAmenazaObjetivoRow, ByVal db As IDataBase) Implements IDaoEstudioAmenazaObjetivo.InsertarRelacionObjetivoAmenazaEnEstudio

        ' The batch inserts the link and then returns SCOPE_IDENTITY(), which is the identity
        ' generated by this insert in the same scope, so ExecuteScalar receives the new key.
        Const sqlInsert As String = "INSERT INTO EstudioAmenazaObjetivo " & _
                                    "(idEscenarioObjetivoEstudio, idEstudioAmenazaEscenario) " & _
                                     "VALUES" & _
                                    "(@idEscenarioObjetivoEstudio, " & _
                                    "@idEstudioAmenazaEscenario); " & _
                                    "SELECT SCOPE_IDENTITY(); "

        Dim cmdParams As CmdParameter() = New CmdParameter(1) {}
        cmdParams(0) = New CmdParameter("@idEstudioAmenazaEscenario", fila.idEstudioAmenazaEscenario)
        cmdParams(1) = New CmdParameter("@idEscenarioObjetivoEstudio", fila.idEscenarioObjetivoEstudio)

        Dim idAmenazaObjetivo As Integer = db.ExecuteScalar(sqlInsert, System.Data.CommandType.Text, cmdParams)
        ' Storing the key on the row lets a later EliminarRelacionObjetivoAmenazaEstudio call on
        ' the same row find the record, because that delete filters only on
        ' idEstudioAmenazaObjetivo.
        fila.idEstudioAmenazaObjetivo = idAmenazaObjetivo

    End Sub

    Sub EliminarRelacionObjetivoAmenazaEstudio(ByVal fila As TblEstudioAmenazaObjetivoRow, ByVal db As IDataBase) Implements IDaoEstudioAmenazaObjetivo.EliminarRelacionObjetivoAmenazaEstudio

        ' Deletes exactly one link by its primary key. A row whose id was never assigned deletes
        ' nothing.
        Const sqlDelete As String = "DELETE " & _
                                    "FROM EstudioAmenazaObjetivo " & _
                                    "WHERE idEstudioAmenazaObjetivo = @idEstudioAmenazaObjetivo"

        Dim cmdParams As CmdParameter() = New CmdParameter(0) {}
        cmdParams(0) = New CmdParameter("@idEstudioAmenazaObjetivo", fila.idEstudioAmenazaObjetivo)

        db.ExecuteCommand(sqlDelete, System.Data.CommandType.Text, cmdParams)


    End Sub

    Public Function ConsultarPEAndRRDeAmenazasPorEscenarioYObjetivo(ByVal idEscenarioObjetivoEstudio As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenazaObjetivo.ConsultarPEAndRRDeAmenazasPorEscenarioYObjetivo
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' DescripcionModificada is joined twice: dm1 through idDescripcionPE supplies the
        ' existing-protection text, and dm2 through idDescripcionRR supplies the residual-risk
        ' text. Because every join is inner, scenario threats without an idProteccionEmpresa are
        ' left out. Unlike ConsultarAmenazasPorIdEscenarioObjetivoEstudio, this query has no
        ' seleccion filter and no ORDER BY.
        Const sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza,eae.idProteccionEmpresa, p.valorProteccion, dm1.texto as proteccionExistente, dm2.texto as riesgoResidual" & _
                              " FROM Amenaza a,EstudioAmenazaObjetivo eao,EstudioAmenazaEscenario eae, EstudioAmenaza ea, ProtExistenteRiesgoResidual p,ProtExistenteRiesgoResidualEmpresa pe, DescripcionModificada dm1, DescripcionModificada dm2" & _
                              " WHERE" & _
                              "(eao.idEscenarioObjetivoEstudio = @idEscenarioObjetivoEstudio) AND eao.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario AND eae.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idAmenaza = a.idAmenaza AND eae.idProteccionEmpresa = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND pe.idDescripcionPE = dm1.idDescripcion AND pe.idDescripcionRR = dm2.idDescripcion"
        Dim ds As New DsEstudioAmenaza
        Dim dsTemporal As New DataSet

        Dim cmdParams As CmdParameter() = New CmdParameter(0) {}
        cmdParams(0) = New CmdParameter("@idEscenarioObjetivoEstudio", idEscenarioObjetivoEstudio)

        db.ExecuteQuery(dsTemporal, sql, System.Data.CommandType.Text, cmdParams)

        ' Results go into DsEstudioAmenaza's table, not the objective dataset, so the column names
        ' here must match TblEstudioAmenaza.
        ds.TblEstudioAmenaza.Merge(dsTemporal.Tables(0))

        Return ds

    End Function
End Class
End Namespace
