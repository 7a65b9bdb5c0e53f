' Reads and writes the links between a study's scenarios and its risk categories, and runs threat
' and category lookups and reports over them. Read methods get their own IDataBase from
' LocalizadorAccesoDatos and run parameterized SQL into an untyped DataSet. Most then merge the
' first result table into a typed dataset. Insert and update instead use the IDataBase the caller
' passes in, so several writes can run against one connection the caller controls. Both write
' methods act only on row 0 of TblEscenarioCategoria and need that row to exist.
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio


Namespace SistemaGestionRiesgos


    ''' <summary>
    ''' Clase implementadora de la interfaz Objeto de Acceso a Datos del Objeto 
    ''' de Negocio EscenarioCategoria
    ''' </summary>
    Public Class DaoEscenarioCategoria
        Implements IDaoEscenarioCategoria

        ''' <summary>
        ''' Lists the threats of one study scenario that are marked selected (seleccion = 1) and
        ''' that a RiesgoAmenaza row ties to the given study category through RiesgoAmenazaEstudio.
        ''' There is no DISTINCT, so a threat appears once for each matching combination of joined
        ''' rows. For example, scenario 5 and category 3 give one row for each such match of a
        ''' selected threat in scenario 5, ordered by idAmenaza.
        ''' </summary>
        Public Function ConsultarAmenazasEnEscenarioAndCategoria(ByVal idEstudioEscenario As Integer, ByVal idEstudioCategoria As Integer) As DsEscenarioCategoria Implements IDaoEscenarioCategoria.ConsultarAmenazasEnEscenarioAndCategoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlQuery As String = "SELECT ee.idEstudioEscenario, ec.idEstudioCategoria, a.idAmenaza ,a.descripcionAmenaza FROM Amenaza a, EstudioAmenazaEscenario eae, EstudioAmenaza ea, EstudioEscenario ee, EstudioCategoria ec, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra WHERE eae.idEstudioEscenario = @idEstudioEscenario AND eae.idEstudioAmenaza=ea.idEstudioAmenaza AND ea.idAmenaza=a.idAmenaza AND eae.idEstudioEscenario = ee.idEstudioEscenario AND ec.idEstudioCategoria = @idEstudioCategoria AND ec.idEstudioCategoria = rae.idEstudioCategoria AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND ra.idAmenaza = ea.idAmenaza AND ea.seleccion=1 ORDER BY a.idAmenaza"
            Dim dataSet As New DsEscenarioCategoria
            Dim table As New DataSet()
            Dim arrayParam(1) As CmdParameter
            arrayParam(0) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            arrayParam(1) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
            db.ExecuteQuery(table, sqlQuery, CommandType.Text, arrayParam)
            ' ExecuteQuery is expected to have filled at least one table. Merge copies its rows
            ' into the typed table, matching columns by name, so the query's column aliases must
            ' match the typed table's column names.
            dataSet.TblEscenarioCategoria.Merge(table.Tables(0))
            Return dataSet
        End Function

        ''' <summary>
        ''' Returns every EscenarioCategoria row with both ids, including ocurrencia, through SELECT
        ''' *. An unlinked pair gives an empty typed table, not Nothing.
        ''' </summary>
        Public Function ConsultarEscenarioCategoriaPorIdEstudioEscenarioAndIdEstudioCategoria(ByVal idEstudioEscenario As Integer, ByVal idEstudioCategoria As Integer) As DsEscenarioCategoria Implements IDaoEscenarioCategoria.ConsultarEscenarioCategoriaPorIdEstudioEscenarioAndIdEstudioCategoria

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlQuery As String = "SELECT * FROM EscenarioCategoria " & _
                            "WHERE idEstudioEscenario = @idEstudioEscenario " & _
                            "AND idEstudioCategoria =@idEstudioCategoria "

            Dim dataSet As New DsEscenarioCategoria
            Dim table As New DataSet()
            Dim arrayParam(1) As CmdParameter

            arrayParam(0) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            arrayParam(1) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)

            db.ExecuteQuery(table, sqlQuery, CommandType.Text, arrayParam)

            dataSet.TblEscenarioCategoria.Merge(table.Tables(0))

            Return dataSet
        End Function

        ''' <summary>
        ''' Inserts only the two foreign keys, so ocurrencia starts as whatever the table gives by
        ''' default. It is set later through ActualizarEscenarioCategoria.
        ''' </summary>
        Public Function InsertarEscenarioCategoria(ByVal escenarioCategoria As DsEscenarioCategoria, ByVal db As IDataBase) As Integer Implements IDaoEscenarioCategoria.InsertarEscenarioCategoria

            Dim sql_insert As String = "INSERT INTO EscenarioCategoria (" &
                        vbTab & "idEstudioEscenario," &
                        vbTab & "idEstudioCategoria)" &
                        " VALUES(" &
                          " @idEstudioEscenario," &
                        vbTab & "@idEstudioCategoria); SELECT SCOPE_IDENTITY(); "

            Dim arrayParam(1) As CmdParameter
            ' Only the first row is used, and an empty TblEscenarioCategoria fails here with an
            ' index error. Any other rows are ignored.
            arrayParam(0) = New CmdParameter("@idEstudioEscenario", escenarioCategoria.TblEscenarioCategoria(0).idEstudioEscenario)
            arrayParam(1) = New CmdParameter("@idEstudioCategoria", escenarioCategoria.TblEscenarioCategoria(0).idEstudioCategoria)

            ' The batch ends with SELECT SCOPE_IDENTITY(), so the scalar result is the identity
            ' this INSERT generated in this scope. Identities from triggers or other sessions are
            ' not returned.
            Dim idEscenarioCategoria As Integer = db.ExecuteScalar(sql_insert, System.Data.CommandType.Text, arrayParam)
            ' Writing the new key back into row 0 lets the caller keep using the same dataset, for
            ' example passing it to ActualizarEscenarioCategoria, without querying again.
            escenarioCategoria.TblEscenarioCategoria(0).idEscenarioCategoria = idEscenarioCategoria
            Return idEscenarioCategoria

        End Function

        ''' <summary>
        ''' Overwrites both foreign keys and ocurrencia of the row found by idEscenarioCategoria.
        ''' For a new row, call InsertarEscenarioCategoria first so that key holds the database
        ''' identity.
        ''' </summary>
        Public Function ActualizarEscenarioCategoria(ByVal escenarioCategoria As DsEscenarioCategoria, ByVal db As IDataBase) As Integer Implements IDaoEscenarioCategoria.ActualizarEscenarioCategoria

            Dim sqlupdate As String = "UPDATE EscenarioCategoria SET " &
                                        "idEstudioEscenario = @idEstudioEscenario, " &
                                        "idEstudioCategoria = @idEstudioCategoria, " &
                                        "ocurrencia = @ocurrencia " &
                                        "WHERE idEscenarioCategoria = @idEscenarioCategoria"
            Dim arrayParam(3) As CmdParameter
            arrayParam(0) = New CmdParameter("@idEstudioEscenario", escenarioCategoria.TblEscenarioCategoria(0).idEstudioEscenario)
            arrayParam(1) = New CmdParameter("@idEstudioCategoria", escenarioCategoria.TblEscenarioCategoria(0).idEstudioCategoria)
            arrayParam(2) = New CmdParameter("@ocurrencia", escenarioCategoria.TblEscenarioCategoria(0).ocurrencia)
            arrayParam(3) = New CmdParameter("@idEscenarioCategoria", escenarioCategoria.TblEscenarioCategoria(0).idEscenarioCategoria)

            ' The affected-row count is not checked. If no row has that key, nothing changes and
            ' the method still returns normally.
            db.ExecuteCommand(sqlupdate, System.Data.CommandType.Text, arrayParam)

            ' The return value is row 0's idEscenarioCategoria, whatever the variable is called,
            ' and not the number of rows updated.
            Dim idEstudio As Integer = escenarioCategoria.TblEscenarioCategoria(0).idEscenarioCategoria
            Return idEstudio


        End Function

        ''' <summary>
        ''' Starting from one threat-scenario link, finds the risk categories linked to that
        ''' scenario in EscenarioCategoria. It keeps only categories marked selected
        ''' (seleccionCategoria = 1) whose threat is selected, and only where RiesgoAmenaza and
        ''' RiesgoAmenazaEstudio connect that exact threat to the category within the same study.
        ''' </summary>
        Public Function ConsultarCategoriasDeRiesgoAsociadasAUnaAmenazaYUnEscenario(ByVal idEstudioAmenazaEscenario As Integer) As DsCategoriaRiesgo Implements IDaoEscenarioCategoria.ConsultarCategoriasDeRiesgoAsociadasAUnaAmenazaYUnEscenario

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The joins on idEstudio keep scenario, threat and category inside one study. Without
            ' them, links from other studies sharing a category or threat would leak into the
            ' result. The same category can still appear more than once.
            Dim sqlQuery As String = "SELECT c.idCategoriaRiesgo, c.descripcionCategoria FROM EscenarioCategoria ec, CategoriaRiesgo c, EstudioAmenazaEscenario eae, EstudioAmenaza ea, RiesgoAmenazaEstudio rae, EstudioCategoria eca, EstudioEscenario ee,RiesgoAmenaza ra WHERE(eae.idEstudioAmenazaEscenario = @idEstudioAmenazaEscenario) AND  ec.idEstudioEscenario = eae.idEstudioEscenario AND ec.idEstudioCategoria = eca.idEstudioCategoria AND eca.idCategoriaRiesgo = c.idCategoriaRiesgo AND ee.idEstudioEscenario = eae.idEstudioEscenario AND c.idCategoriaRiesgo = ra.idCategoriaRiesgo AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza AND rae.idEstudioCategoria = eca.idEstudioCategoria AND eca.idEstudio = ea.idEstudio AND ea.idEstudioAmenaza = eae.idEstudioAmenaza AND ea.seleccion = 1 AND eca.seleccionCategoria = 1 AND ea.idAmenaza= ra.idAmenaza AND ee.idEstudio = ea.idEstudio"
            Dim dataset As New DsCategoriaRiesgo
            Dim table As New DataSet()
            Dim arrayParam(0) As CmdParameter
            arrayParam(0) = New CmdParameter("@idEstudioAmenazaEscenario", idEstudioAmenazaEscenario)
            db.ExecuteQuery(table, sqlQuery, CommandType.Text, arrayParam)
            ' Only idCategoriaRiesgo and descripcionCategoria are selected, so other columns of
            ' TblCategoriaRiesgo stay empty in the merged rows.
            dataset.TblCategoriaRiesgo.Merge(table.Tables(0))
            Return dataset

        End Function

        ''' <summary>
        ''' Report of every scenario-category link in the study with its ocurrencia, returned as the
        ''' filled untyped DataSet without a typed wrapper. The query has no ORDER BY, so row order
        ''' is up to the database.
        ''' </summary>
        Public Function ReporteRelacionEscenariosCategoriasRiesgo(ByVal idEstudio As Integer) As DataSet Implements IDaoEscenarioCategoria.ReporteRelacionEscenariosCategoriasRiesgo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlQuery As String
            Dim dataSet As New DataSet()
            Dim arrayParam(0) As CmdParameter
            sqlQuery = "SELECT e.idEscenario,e.descripcionEscenario,cr.idCategoriaRiesgo,cr.descripcionCategoria,esc.ocurrencia " +
                        "FROM EscenarioCategoria esc,EstudioCategoria ec, CategoriaRiesgo cr,  EstudioEscenario ee ,Escenario e  " +
                        "WHERE  ec.idEstudio = @idEstudio " +
                        "AND esc.idEstudioCategoria = ec.idEstudioCategoria  " +
                        "AND cr.idCategoriaRiesgo = ec.idCategoriaRiesgo " +
                        " AND ee.idEstudioEscenario = esc.idEstudioEscenario  " +
                        "AND e.idEscenario = ee.idEscenario "


            arrayParam(0) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(dataSet, sqlQuery, CommandType.Text, arrayParam)
            Return dataSet
        End Function

        ''' <summary>
        ''' Report listing, for each scenario and category of the study, the selected threats that
        ''' RiesgoAmenaza ties to that category and that RiesgoAmenazaEstudio records for that study
        ''' category.
        ''' </summary>
        Public Function ReporteAmenazasEscenarioCategoriaRiesgo(ByVal idEstudio As Integer) As DataSet Implements IDaoEscenarioCategoria.ReporteAmenazasEscenarioCategoriaRiesgo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlQuery As String
            Dim dataSet As New DataSet()
            Dim arrayParam(0) As CmdParameter
            sqlQuery = "SELECT e.idEscenario,e.descripcionEscenario,cr.idCategoriaRiesgo,cr.descripcionCategoria, a.idAmenaza, a.descripcionAmenaza, a.detalleAmenaza FROM EstudioEscenario ee, Escenario e,EstudioCategoria ec,CategoriaRiesgo cr, EstudioAmenazaEscenario eae, EstudioAmenaza ea,Amenaza a,RiesgoAmenaza ra, RiesgoAmenazaEstudio rae " +
                            "WHERE ee.idEstudio = @idEstudio " +
                            "AND e.idEscenario = ee.idEscenario " +
                            "AND ec.idEstudio = ee.idEstudio " +
                            "AND cr.idCategoriaRiesgo = ec.idCategoriaRiesgo " +
                            "AND eae.idEstudioEscenario = ee.idEstudioEscenario " +
                            "AND ea.idEstudioAmenaza = eae.idEstudioAmenaza AND a.idAmenaza = ea.idAmenaza " +
                            "AND ea.seleccion = 1 " +
                            "AND ra.idAmenaza =  a.idAmenaza AND ra.idCategoriaRiesgo = cr.idCategoriaRiesgo " +
                            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND rae.idEstudioCategoria = ec.idEstudioCategoria " +
                            "ORDER BY e.idEscenario,cr.idCategoriaRiesgo,a.idAmenaza "


            arrayParam(0) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(dataSet, sqlQuery, CommandType.Text, arrayParam)
            Return dataSet
        End Function
    End Class


End Namespace
