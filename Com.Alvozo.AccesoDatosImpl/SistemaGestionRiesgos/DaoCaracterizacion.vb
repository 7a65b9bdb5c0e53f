' Reads and writes the characterization records of a study: processes, applications with their
' technical requirements and documentation, and the scenario and area lists linked to a study.
' Each query method gets its IDataBase from the service locator, runs parameterized SQL or a
' stored procedure into an untyped DataSet, and then either merges the first table into a new
' typed dataset or returns the DataSet as it is for reports. Save and update methods instead take
' the IDataBase from their caller and work only on row 0 of the typed table they are given. Each
' Guardar method picks insert or update from that row's key. A null or non-positive key inserts
' and writes the new identity back into the row, so saving the same dataset again becomes an
' update.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Datos
Imports System.Data.SqlClient
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
''' <summary>
''' The class holds no fields, so calls share no state inside the class. The only thing shared
''' between calls is the IDataBase a caller passes to several save methods in turn.
''' </summary>
Public Class DaoCaracterizacion
    Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion
#Region "Consultas"
    ''' <summary>
    ''' Returns scenarios of one company and scenario type, optionally restricted to one study.
    ''' idEstudioEscenario is 0 when the scenario has no link row for the study.
    ''' </summary>
    Public Function ConsultarEscenarioPoridEstudio(ByVal idEstudio As Integer, ByVal idTipoEscenario As Integer, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioEscenario Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultarEscenarioPoridEstudio
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' Passing 0 for idEstudio turns off the study filter, because the clause "0 = @idEstudio"
        ' then holds for every row. Any other value keeps only scenarios whose own idEstudio
        ' matches. The outer join takes only the link row of that study, so idEstudioEscenario is 0
        ' when the scenario has no link row for it.
        sql = "SELECT e.idEscenario, e.descripcionEscenario, ISNULL(ee.idEstudioEscenario,0) AS idEstudioEscenario FROM Escenario e LEFT OUTER JOIN EstudioEscenario ee ON ee.idEscenario = e.idEscenario AND ee.idEstudio=@idEstudio WHERE e.idEmpresa = @idEmpresa AND e.idTipoEscenario = @idTipoEscenario AND (e.idEstudio = @idEstudio OR 0 =  @idEstudio)ORDER BY e.idEscenario"
        Dim dsEstudioEscenario As DsEstudioEscenario = New DsEstudioEscenario
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        ' VB array bounds are upper indexes, so (2) holds three parameters. The same rule sizes
        ' every parameter array in this class.
        Dim cmdParameters(2) As AccesoDatos.CmdParameter
        cmdParameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        cmdParameters(1) = New CmdParameter("@idTipoEscenario", idTipoEscenario)
        cmdParameters(2) = New CmdParameter("@idEstudio", idEstudio)
        ' ExecuteQuery fills the untyped DataSet, and only its first table is used below.
        db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
        ' Merge copies the result rows into the typed table and matches columns by name. The
        ' ISNULL alias must therefore stay idEstudioEscenario for the link key to land in that
        ' typed column. An empty result leaves the typed table empty.
        dsEstudioEscenario.TblEstudioEscenario.Merge(ds.Tables(0))
        Return dsEstudioEscenario
    End Function
    ''' <summary>
    ''' Returns the same shape as ConsultarEscenarioPoridEstudio, but the scenario itself has no
    ''' study filter. Every scenario of the company and type comes back, and the study only decides
    ''' which link row is joined. Example with idEstudio 5: a scenario linked to study 5 in
    ''' EstudioEscenario shows its link key, and a scenario of the same company and type never
    ''' linked to 5 shows 0.
    ''' </summary>
    Public Function ConsultarEscenarioPorTipoEscenarioAndEmpresa(ByVal idTipoEscenario As Integer, ByVal idEmpresa As Integer, ByVal idEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioEscenario Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultarEscenarioPorTipoEscenarioAndEmpresa
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String
        ' The study condition sits in the ON clause, not in WHERE, so scenarios without a link row
        ' are kept. Moved into WHERE, it would drop them and the 0 marker could never appear.
        sql = "SELECT e.idEscenario, e.descripcionEscenario, ISNULL(ee.idEstudioEscenario,0) AS idEstudioEscenario FROM Escenario e LEFT OUTER JOIN EstudioEscenario ee ON ee.idEscenario = e.idEscenario AND ee.idEstudio=@idEstudio WHERE e.idEmpresa = @idEmpresa AND e.idTipoEscenario = @idTipoEscenario ORDER BY e.idEscenario"
        Dim dsEstudioEscenario As DsEstudioEscenario = New DsEstudioEscenario
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cmdParameters(2) As AccesoDatos.CmdParameter
        cmdParameters(0) = New CmdParameter("@idTipoEscenario", idTipoEscenario)
        cmdParameters(1) = New CmdParameter("@idEmpresa", idEmpresa)
        cmdParameters(2) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
        dsEstudioEscenario.TblEstudioEscenario.Merge(ds.Tables(0))
        Return dsEstudioEscenario
    End Function

#End Region
#Region "Proceso"
    ''' <summary>
    ''' Chooses insert or update from row 0 of TblProceso, which must exist. A null or 0 idProceso
    ''' inserts a new Proceso, and idProceso 42 runs the UPDATE for row 42. Either way the key of
    ''' the stored row is returned.
    ''' </summary>
    Public Function GuardarProceso(ByVal dsProceso As DsProceso, ByVal db As IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.GuardarProceso
        ' The null check has to come first, because reading idProceso from a typed row that holds
        ' DBNull throws instead of giving a value.
        If Not dsProceso.TblProceso(0).IsidProcesoNull Then
            ' Zero and negative keys both fall through to the insert, so only a positive key is
            ' treated as an existing row.
            If dsProceso.TblProceso(0).idProceso > 0 Then
                Return ActualizarProceso(dsProceso, db)
            Else
                Return InsertarProceso(dsProceso, db)
            End If
        Else
            Return InsertarProceso(dsProceso, db)
        End If
    End Function
    ''' <summary>
    ''' Inserts one Proceso from row 0 and writes the generated key back into that row. A later
    ''' GuardarProceso call with the same dataset then updates the row instead of inserting a
    ''' duplicate.
    ''' </summary>
    Private Function InsertarProceso(ByVal dsProceso As DsProceso, ByVal db As IDataBase) As Integer
        Dim idProceso As Integer

        ' The trailing SELECT SCOPE_IDENTITY() makes the batch return the identity that this
        ' INSERT created in the same scope. That is why ExecuteScalar is used here rather than
        ' ExecuteCommand.
        Dim sql As String = _
"INSERT INTO Proceso (" + _
"	idEstudio," + _
"	nombreProceso," + _
"	objetivoEstudio," + _
"	inicioEstudio," + _
"	finEstudio," + _
"	entradaEstudio," + _
"	salidaEstudio," + _
"	proveedorEstudio," + _
"	clienteEstudio," + _
"	idTipoEstudio" + _
") VALUES(" + _
"	@idEstudio," + _
"	@nombreProceso," + _
"	@objetivoEstudio," + _
"	@inicioEstudio," + _
"	@finEstudio," + _
"	@entradaEstudio," + _
"	@salidaEstudio," + _
"	@proveedorEstudio," + _
"	@clienteEstudio," + _
" @idTipoEstudio" + _
"); SELECT SCOPE_IDENTITY(); "

        ' Ten values are bound, one for each placeholder. Typed row properties throw on DBNull by
        ' default, so every column read here must hold a value in row 0.
        Dim cmdParameters(9) As AccesoDatos.CmdParameter
        cmdParameters(0) = New CmdParameter("@idEstudio", dsProceso.TblProceso(0).idEstudio)
        cmdParameters(1) = New CmdParameter("@nombreProceso", dsProceso.TblProceso(0).nombreProceso)
        cmdParameters(2) = New CmdParameter("@objetivoEstudio", dsProceso.TblProceso(0).objetivoEstudio)
        cmdParameters(3) = New CmdParameter("@inicioEstudio", dsProceso.TblProceso(0).inicioEstudio)
        cmdParameters(4) = New CmdParameter("@finEstudio", dsProceso.TblProceso(0).finEstudio)
        cmdParameters(5) = New CmdParameter("@entradaEstudio", dsProceso.TblProceso(0).entradaEstudio)
        cmdParameters(6) = New CmdParameter("@salidaEstudio", dsProceso.TblProceso(0).salidaEstudio)
        cmdParameters(7) = New CmdParameter("@proveedorEstudio", dsProceso.TblProceso(0).proveedorEstudio)
        cmdParameters(8) = New CmdParameter("@clienteEstudio", dsProceso.TblProceso(0).clienteEstudio)
        cmdParameters(9) = New CmdParameter("@idTipoEstudio", dsProceso.TblProceso(0).idTipoEstudio)

        ' SCOPE_IDENTITY yields a decimal, and CInt turns it into the Integer key stored below.
        idProceso = CInt(db.ExecuteScalar(sql, CommandType.Text, cmdParameters))
        dsProceso.TblProceso(0).idProceso = idProceso
        Return idProceso
    End Function
    ''' <summary>
    ''' Overwrites, for the row keyed by idProceso, the ten columns that InsertarProceso sets. The
    ''' columns written by ActualizarProcesoB are left alone. It returns the key read from the row,
    ''' not an affected-row count, so a key that matches no row still comes back unchanged.
    ''' </summary>
    Private Function ActualizarProceso(ByVal dsProceso As DsProceso, ByVal db As IDataBase) As Integer
        Dim sql As String = _
"UPDATE Proceso SET " + _
"idEstudio = @idEstudio, " + _
"nombreProceso = @nombreProceso, " + _
"objetivoEstudio = @objetivoEstudio, " + _
"inicioEstudio = @inicioEstudio, " + _
"finEstudio = @finEstudio, " + _
"entradaEstudio = @entradaEstudio, " + _
"salidaEstudio = @salidaEstudio, " + _
"proveedorEstudio = @proveedorEstudio, " + _
"clienteEstudio = @clienteEstudio, " + _
"idTipoEstudio = @idTipoEstudio " + _
"WHERE idProceso = @idProceso"
        ' Eleven parameters: the ten insert values plus @idProceso for the WHERE clause. The array
        ' order differs from the placeholder order in the SQL, so each value meets its placeholder
        ' by the name given here, and a renamed placeholder must be renamed in both places.
        Dim cmdParameters(10) As AccesoDatos.CmdParameter
        cmdParameters(0) = New CmdParameter("@idEstudio", dsProceso.TblProceso(0).idEstudio)
        cmdParameters(1) = New CmdParameter("@idProceso", dsProceso.TblProceso(0).idProceso)
        cmdParameters(2) = New CmdParameter("@nombreProceso", dsProceso.TblProceso(0).nombreProceso)
        cmdParameters(3) = New CmdParameter("@objetivoEstudio", dsProceso.TblProceso(0).objetivoEstudio)
        cmdParameters(4) = New CmdParameter("@inicioEstudio", dsProceso.TblProceso(0).inicioEstudio)
        cmdParameters(5) = New CmdParameter("@finEstudio", dsProceso.TblProceso(0).finEstudio)
        cmdParameters(6) = New CmdParameter("@entradaEstudio", dsProceso.TblProceso(0).entradaEstudio)
        cmdParameters(7) = New CmdParameter("@salidaEstudio", dsProceso.TblProceso(0).salidaEstudio)
        cmdParameters(8) = New CmdParameter("@proveedorEstudio", dsProceso.TblProceso(0).proveedorEstudio)
        cmdParameters(9) = New CmdParameter("@clienteEstudio", dsProceso.TblProceso(0).clienteEstudio)
        cmdParameters(10) = New CmdParameter("@idTipoEstudio", dsProceso.TblProceso(0).idTipoEstudio)

        db.ExecuteCommand(sql, CommandType.Text, cmdParameters)
        Return dsProceso.TblProceso(0).idProceso
    End Function
#End Region
#Region "Aplicacion"
    ''' <summary>
    ''' Applies the same insert-or-update rule as GuardarProceso to row 0 of TblAplicacion. A null
    ''' or non-positive idAplicacion inserts, and a positive one updates.
    ''' </summary>
    Public Function GuardarAplicacion(ByVal aplicacion As DsAplicacion, ByVal db As IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.GuardarAplicacion
        ' Checking IsidAplicacionNull before reading idAplicacion avoids the exception a typed row
        ' raises when a DBNull column is read.
        If Not aplicacion.TblAplicacion(0).IsidAplicacionNull Then
            If aplicacion.TblAplicacion(0).idAplicacion > 0 Then
                Return ActualizarCaracterizacionAplicacionA(aplicacion, db)
            Else
                Return InsertarCaracterizacionAplicacion(aplicacion, db)
            End If
        Else
            Return InsertarCaracterizacionAplicacion(aplicacion, db)
        End If
    End Function
    ''' <summary>
    ''' Writes only the descriptive columns of an application. The technical-sheet columns and the
    ''' normative columns are filled afterwards by ActualizarAplicacionFichaTecnicaA and
    ''' ActualizarAplicacionB, against the row this insert creates.
    ''' </summary>
    Private Function InsertarCaracterizacionAplicacion(ByVal aplicacion As DsAplicacion, ByVal db As IDataBase) As Integer
        Dim idAplicacion As Integer

        Dim sqlAplicacion As String = _
"INSERT INTO Aplicacion (" + _
"	idEstudio," + _
"	nombreAplicacion," + _
"	procesoNegocioApoyo," + _
"	objetivoAplicacion," + _
"	informacionManeja," + _
"	entradaAplicacion," + _
"	salidaAplicacion," + _
"	proveedorAplicacion," + _
"	clienteAplicacion" + _
") VALUES(" + _
"	@idEstudio," + _
"	@nombreAplicacion," + _
"	@procesoNegocioApoyo," + _
"	@objetivoAplicacion," + _
"	@informacionManeja," + _
"	@entradaAplicacion," + _
"	@salidaAplicacion," + _
"	@proveedorAplicacion," + _
"	@clienteAplicacion" + _
"); SELECT SCOPE_IDENTITY(); "

        ' Nine parameters, one for each column in the INSERT list. The key is not among them
        ' because the database assigns it.
        Dim cmdParametersAplicacion(8) As AccesoDatos.CmdParameter
        cmdParametersAplicacion(0) = New CmdParameter("@idEstudio", aplicacion.TblAplicacion(0).idEstudio)
        cmdParametersAplicacion(1) = New CmdParameter("@nombreAplicacion", aplicacion.TblAplicacion(0).nombreAplicacion)
        cmdParametersAplicacion(2) = New CmdParameter("@procesoNegocioApoyo", aplicacion.TblAplicacion(0).procesonegocioApoyo)
        cmdParametersAplicacion(3) = New CmdParameter("@objetivoAplicacion", aplicacion.TblAplicacion(0).objetivoAplicacion)
        cmdParametersAplicacion(4) = New CmdParameter("@informacionManeja", aplicacion.TblAplicacion(0).informacionManeja)
        cmdParametersAplicacion(5) = New CmdParameter("@entradaAplicacion", aplicacion.TblAplicacion(0).entradaAplicacion)
        cmdParametersAplicacion(6) = New CmdParameter("@salidaAplicacion", aplicacion.TblAplicacion(0).salidaAplicacion)
        cmdParametersAplicacion(7) = New CmdParameter("@proveedorAplicacion", aplicacion.TblAplicacion(0).proveedorAplicacion)
        cmdParametersAplicacion(8) = New CmdParameter("@clienteAplicacion", aplicacion.TblAplicacion(0).clienteAplicacion)

        idAplicacion = CInt(db.ExecuteScalar(sqlAplicacion, CommandType.Text, cmdParametersAplicacion))
        ' The new identity is written back into row 0 so the returned key and the dataset agree.
        ' Later updates through the same dataset then reach this row.
        aplicacion.TblAplicacion(0).idAplicacion = idAplicacion
        Return idAplicacion
    End Function
    ''' <summary>
    ''' Rewrites the descriptive columns, including idEstudio. Saving a row whose idEstudio has
    ''' changed therefore moves the application to that study.
    ''' </summary>
    Private Function ActualizarCaracterizacionAplicacionA(ByVal aplicacion As DsAplicacion, ByVal db As IDataBase) As Integer
        Dim sql As String = "UPDATE Aplicacion SET " + _
                            "idEstudio = @idEstudio, " + _
                            "nombreAplicacion = @nombreAplicacion, " + _
                            "procesoNegocioApoyo = @procesoNegocioApoyo, " + _
                            "objetivoAplicacion = @objetivoAplicacion, " + _
                            "informacionManeja = @informacionManeja, " + _
                            "entradaAplicacion = @entradaAplicacion, " + _
                            "salidaAplicacion = @salidaAplicacion, " + _
                            "proveedorAplicacion = @proveedorAplicacion, " + _
                            "clienteAplicacion = @clienteAplicacion " + _
                            "WHERE idAplicacion = @idAplicacion"
        ' Ten parameters, where @idAplicacion only feeds the WHERE clause. A positive key with no
        ' matching Aplicacion row updates nothing, and the method still returns that key.
        Dim cmdParameters(9) As AccesoDatos.CmdParameter
        cmdParameters(0) = New CmdParameter("@idAplicacion", aplicacion.TblAplicacion(0).idAplicacion)
        cmdParameters(1) = New CmdParameter("@idEstudio", aplicacion.TblAplicacion(0).idEstudio)
        cmdParameters(2) = New CmdParameter("@nombreAplicacion", aplicacion.TblAplicacion(0).nombreAplicacion)
        cmdParameters(3) = New CmdParameter("@procesoNegocioApoyo", aplicacion.TblAplicacion(0).procesonegocioApoyo)
        cmdParameters(4) = New CmdParameter("@objetivoAplicacion", aplicacion.TblAplicacion(0).objetivoAplicacion)
        cmdParameters(5) = New CmdParameter("@informacionManeja", aplicacion.TblAplicacion(0).informacionManeja)
        cmdParameters(6) = New CmdParameter("@entradaAplicacion", aplicacion.TblAplicacion(0).entradaAplicacion)
        cmdParameters(7) = New CmdParameter("@salidaAplicacion", aplicacion.TblAplicacion(0).salidaAplicacion)
        cmdParameters(8) = New CmdParameter("@proveedorAplicacion", aplicacion.TblAplicacion(0).proveedorAplicacion)
        cmdParameters(9) = New CmdParameter("@clienteAplicacion", aplicacion.TblAplicacion(0).clienteAplicacion)

        db.ExecuteCommand(sql, CommandType.Text, cmdParameters)
        Return aplicacion.TblAplicacion(0).idAplicacion
    End Function
    ''' <summary>
    ''' Returns every column of every application of the study in a typed dataset. A study with no
    ''' applications gives an empty TblAplicacion.
    ''' </summary>
    Public Function ConsultarAplicacionPoridEstudio(ByVal idEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsAplicacion Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultarAplicacionPoridEstudio
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = _
"SELECT * " + _
"FROM Aplicacion  " + _
"WHERE idEstudio = @IdEstudio "
        Dim dsAplicacion As DsAplicacion = New DsAplicacion
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cmdParameters(0) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
        dsAplicacion.TblAplicacion.Merge(ds.Tables(0))
        Return dsAplicacion
    End Function
    ''' <summary>
    ''' Builds a flat report of one study's applications, adding the study and company names,
    ''' requirements, documentation and origin label. The result is the raw DataSet with no typed
    ''' wrapper.
    ''' </summary>
    Public Function ConsultarAplicacionPoridEstudioDS(ByVal idEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultarAplicacionPoridEstudioDS
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The inner joins drop any application whose study or company row is missing. The outer
        ' joins keep applications without documentation, requirements or origin, leaving nulls in
        ' those columns. Documentation and requirements are joined independently, so an
        ' application with 2 documentation rows and 3 requirement rows appears 2 × 3 = 6 times.
        Dim sql As String = _
"SELECT a.procesamientoPorLotes,a.procesamientoEnLinea,a.usuarioInterno, a.usuarioExterno, os.origenSistema,a.fechaInicioProyecto," + _
" a.duracionProyecto,a.costoProyecto,a.jefeProyecto,a.participante," + _
" r.sistemaOperacional,r.baseDatos,r.softwareClienteAplicacion,r.softwareRedAplicacion," + _
" r.tipoProcesamiento,r.memoriaRam,r.discoDuro,r.observacion," + _
" d.nombreDocumentacion,d.fuenteInformacion,d.destinoInformacion, e.nombreEstudio, em.nombreEmpresa" + _
" FROM Aplicacion a INNER JOIN Estudio e ON e.idEstudio = a.idEstudio INNER JOIN Empresa em ON em.idEmpresa = e.idEmpresa" + _
" LEFT OUTER JOIN Documentacion d ON d.idAplicacion = a.idAplicacion LEFT OUTER JOIN RequerimientoAplicacion r ON r.idAplicacion = a.idAplicacion" + _
" LEFT OUTER JOIN OrigenSistema os ON os.idOrigenSistema = a.idOrigenSistema WHERE a.idEstudio = @idEstudio "
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cmdParameters(0) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
        Return ds
    End Function
    ''' <summary>
    ''' Fetches one process by key. An unknown idProceso gives an empty TblProceso, so a caller
    ''' reading row 0 has to check the row count first.
    ''' </summary>
    Public Function ConsultarProcesoPoridProceso(ByVal idProceso As Integer) As Com.Alvozo.LogicaNegocio.DsProceso Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultarProcesoPoridProceso
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT * FROM Proceso WHERE idProceso = @idProceso"
        Dim dsProceso As DsProceso = New DsProceso
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cmdParameters(0) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idProceso", idProceso)
        db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
        dsProceso.TblProceso.Merge(ds.Tables(0))
        Return dsProceso
    End Function
    ''' <summary>
    ''' Returns all processes of a study. Nothing in this class limits a study to one process, while
    ''' GuardarProceso and ActualizarProcesoB act only on row 0 of what they receive.
    ''' </summary>
    Public Function ConsultarProcesoPoridEstudio(ByVal idEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsProceso Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultarProcesoPoridEstudio
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT * FROM Proceso WHERE idEstudio = @idEstudio"
        Dim dsProceso As DsProceso = New DsProceso
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cmdParameters(0) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
        dsProceso.TblProceso.Merge(ds.Tables(0))
        Return dsProceso
    End Function
    ''' <summary>
    ''' Writes the second group of process columns for an existing process: requirements, indicator,
    ''' resources, follow-up method, support process and documentation. It never inserts, so the
    ''' process must already have a key from GuardarProceso. With a key that matches no row, the
    ''' UPDATE changes nothing and the key is still returned.
    ''' </summary>
    Public Function ActualizarProcesoB(ByVal proceso As DsProceso, ByVal db As AccesoDatos.IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ActualizarProcesoB
        Dim sql As String = "UPDATE Proceso " + _
                            "SET requerimientoCliente = @requerimientoCliente, " + _
                            "requerimientoLegal = @requerimientoLegal, " + _
                            "requerimientoEmpresa = @requerimientoEmpresa, " + _
                            "indicador = @indicador, " + _
                            "recurso = @recurso, " + _
                            "metodoSeguimiento = @metodoSeguimiento, " + _
                            "procesoApoyo = @procesoApoyo, " + _
                            "documentacionEstudio = @documentacionEstudio " + _
                            "WHERE idProceso = @idProceso"
        ' Nine parameters, with @idProceso bound last only to feed the WHERE clause.
        Dim cmdParameters(8) As CmdParameter
        cmdParameters(0) = New CmdParameter("@requerimientoCliente", proceso.TblProceso(0).requerimientoCliente)
        cmdParameters(1) = New CmdParameter("@requerimientoLegal", proceso.TblProceso(0).requerimientoLegal)
        cmdParameters(2) = New CmdParameter("@requerimientoEmpresa", proceso.TblProceso(0).requerimientoEmpresa)
        cmdParameters(3) = New CmdParameter("@indicador", proceso.TblProceso(0).indicador)
        cmdParameters(4) = New CmdParameter("@recurso", proceso.TblProceso(0).recurso)
        cmdParameters(5) = New CmdParameter("@metodoSeguimiento", proceso.TblProceso(0).metodoSeguimiento)
        cmdParameters(6) = New CmdParameter("@procesoApoyo", proceso.TblProceso(0).procesoApoyo)
        cmdParameters(7) = New CmdParameter("@documentacionEstudio", proceso.TblProceso(0).documentacionEstudio)
        cmdParameters(8) = New CmdParameter("@idProceso", proceso.TblProceso(0).idProceso)
        ' Returns the key taken from row 0 rather than anything reported by the command.
        db.ExecuteCommand(sql, CommandType.Text, cmdParameters)
        Return proceso.TblProceso(0).idProceso
    End Function
    ''' <summary>
    ''' Stores the internal and external normative text and the indicator of an existing
    ''' application, keyed by idAplicacion from row 0. Like ActualizarProcesoB it only updates, so
    ''' the application must have been inserted first.
    ''' </summary>
    Public Function ActualizarAplicacionB(ByVal aplicacion As DsAplicacion, ByVal db As AccesoDatos.IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ActualizarAplicacionB
        Dim sql As String = "UPDATE Aplicacion " + _
                            "SET normatividadInterna = @normatividadInterna, " + _
                            "normatividadExterna = @normatividadExterna, " + _
                            "indicador = @indicador " + _
                            "WHERE idAplicacion = @idAplicacion"
        ' (4 - 1) is an upper bound of 3, which gives four slots: three SET values plus the key.
        Dim cmdParameters(4 - 1) As CmdParameter
        cmdParameters(0) = New CmdParameter("@normatividadInterna", aplicacion.TblAplicacion(0).normatividadInterna)
        cmdParameters(1) = New CmdParameter("@normatividadExterna", aplicacion.TblAplicacion(0).normatividadExterna)
        cmdParameters(2) = New CmdParameter("@indicador", aplicacion.TblAplicacion(0).indicador)
        cmdParameters(3) = New CmdParameter("@idAplicacion", aplicacion.TblAplicacion(0).idAplicacion)
        db.ExecuteCommand(sql, CommandType.Text, cmdParameters)
        Return aplicacion.TblAplicacion(0).idAplicacion
    End Function
    ''' <summary>
    ''' Lists every organizational area of the company and marks which ones are linked to the study.
    ''' idEstudioArea carries the EstudioArea key when linked and 0 otherwise. Example: if areas 1,
    ''' 2 and 3 exist and only area 2 is linked to study 9, the rows come back ordered by idArea
    ''' with 0, the link key, and 0.
    ''' </summary>
    Public Function ConsultarAreasPoridEstudioAndIdEmpresa(ByVal idEstudio As Integer, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultarAreasPoridEstudioAndIdEmpresa
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The study filter belongs in the ON clause so that unlinked areas stay in the list with 0
        ' instead of being filtered out.
        Dim sql As String = "SELECT a.idArea, a.nombreArea, ISNULL(ea.idEstudioArea,0) AS idEstudioArea FROM AreaOrganizacional a LEFT OUTER JOIN EstudioArea ea ON ea.idArea = a.idArea AND ea.idEstudio=@idEstudio WHERE a.idEmpresa = @idEmpresa ORDER BY a.idArea"
        Dim dsEstudioArea As DsEstudioArea = New DsEstudioArea
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cmdParameters(1) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        cmdParameters(1) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
        dsEstudioArea.TblEstudioArea.Merge(ds.Tables(0))
        Return dsEstudioArea
    End Function
    ''' <summary>
    ''' Writes the technical-sheet columns of the application. The WHERE clause is on idEstudio, so
    ''' every Aplicacion row of that study receives the same values from row 0. The method returns
    ''' the study key, not an application key.
    ''' </summary>
    Public Function ActualizarAplicacionFichaTecnicaA(ByVal fichaT As DsAplicacion, ByVal db As AccesoDatos.IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ActualizarAplicacionFichaTecnicaA
        Dim sql As String = "UPDATE Aplicacion " + _
                            "SET procesamientoPorLotes = @procesamientoPorLotes, " + _
                            "procesamientoEnLinea = @procesamientoEnLinea, " + _
                            "duracionProyecto = @duracionProyecto, " + _
                            "costoProyecto = @costoProyecto, " + _
                            "jefeProyecto = @jefeProyecto, " + _
                            "participante = @participante, " + _
                            "usuarioInterno = @usuarioInterno, " + _
                            "usuarioExterno = @usuarioExterno, " + _
                            "fechaInicioProyecto = @fechaInicioProyecto, " + _
                            "idOrigenSistema = @idOrigenSistema " + _
                            "WHERE idEstudio = @idEstudio"
        ' Eleven parameters. @fechaInicioProyecto sits third here although it is ninth in the SET
        ' list, so the values are matched to placeholders by name, not by position.
        Dim cmdParameters(10) As CmdParameter
        cmdParameters(0) = New CmdParameter("@procesamientoPorLotes", fichaT.TblAplicacion(0).procesamientoPorLotes)
        cmdParameters(1) = New CmdParameter("@procesamientoEnLinea", fichaT.TblAplicacion(0).procesamientoEnLinea)
        cmdParameters(2) = New CmdParameter("@fechaInicioProyecto", fichaT.TblAplicacion(0).fechaInicioProyecto)
        cmdParameters(3) = New CmdParameter("@duracionProyecto", fichaT.TblAplicacion(0).duracionProyecto)
        cmdParameters(4) = New CmdParameter("@costoProyecto", fichaT.TblAplicacion(0).costoProyecto)
        cmdParameters(5) = New CmdParameter("@jefeProyecto", fichaT.TblAplicacion(0).jefeProyecto)
        cmdParameters(6) = New CmdParameter("@participante", fichaT.TblAplicacion(0).participante)
        cmdParameters(7) = New CmdParameter("@usuarioInterno", fichaT.TblAplicacion(0).usuarioInterno)
        cmdParameters(8) = New CmdParameter("@usuarioExterno", fichaT.TblAplicacion(0).usuarioExterno)
        ' An idOrigenSistema of 0 means no origin and is stored as NULL rather than as key 0.
        ' ConsultarExistenciaFichaTecnica turns that NULL back into 0 when reading, so a read
        ' followed by a save keeps the no-origin state.
        If fichaT.TblAplicacion(0).idOrigenSistema = 0 Then
            cmdParameters(9) = New CmdParameter("@idOrigenSistema", DBNull.Value)
        Else
            cmdParameters(9) = New CmdParameter("@idOrigenSistema", fichaT.TblAplicacion(0).idOrigenSistema)
        End If
        ' The WHERE key comes from row 0's idEstudio, so row 0 must carry the study whose
        ' technical sheet is being saved.
        cmdParameters(10) = New CmdParameter("@idEstudio", fichaT.TblAplicacion(0).idEstudio)
        db.ExecuteCommand(sql, CommandType.Text, cmdParameters)
        Return fichaT.TblAplicacion(0).idEstudio
    End Function
    ''' <summary>
    ''' Reads the whole OrigenSistema lookup table and returns only the typed table. That table
    ''' still belongs to the DsOrigenSistema created here, so it must be copied before it can be
    ''' added to another DataSet.
    ''' </summary>
    Public Function ConsultarOrigenSistema() As Com.Alvozo.LogicaNegocio.DsOrigenSistema.TblOrigenSistemaDataTable Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultarOrigenSistema
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT * FROM OrigenSistema"
        Dim dsOrigenSistema As DsOrigenSistema = New DsOrigenSistema
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        ' This call uses the overload without parameters, because the query has no placeholders.
        db.ExecuteQuery(ds, sql, CommandType.Text)
        dsOrigenSistema.TblOrigenSistema.Merge(ds.Tables(0))
        Return dsOrigenSistema.TblOrigenSistema
    End Function
#End Region
#Region "RequerimientoAplicacion"
    ''' <summary>
    ''' Insert-or-update on row 0 of TblRequerimientoAplicacion, keyed by idRequerimiento, with the
    ''' same null and non-positive rule as GuardarProceso.
    ''' </summary>
    Public Function GuardarRequerimientoAplicacion(ByVal requerimiento As DsRequerimientoAplicacion, ByVal db As IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.GuardarRequerimientoAplicacion
        If Not requerimiento.TblRequerimientoAplicacion(0).IsidRequerimientoNull Then
            If requerimiento.TblRequerimientoAplicacion(0).idRequerimiento > 0 Then
                Return ActualizarRequerimiento(requerimiento, db)
            Else
                Return InsertarRequerimiento(requerimiento, db)
            End If
        Else
            Return InsertarRequerimiento(requerimiento, db)
        End If
    End Function
    ''' <summary>
    ''' Creates one requirement row linked to the application whose key is in idAplicacion. That key
    ''' can be the value GuardarAplicacion returned and wrote into the application row.
    ''' </summary>
    Private Function InsertarRequerimiento(ByVal requerimiento As DsRequerimientoAplicacion, ByVal db As IDataBase) As Integer
        Dim idRequerimiento As Integer

        Dim sqlAplicacion As String = _
"INSERT INTO RequerimientoAplicacion (" + _
"	idAplicacion, " + _
"sistemaOperacional," + _
"	baseDatos," + _
"	softwareClienteAplicacion," + _
"	softwareRedAplicacion," + _
"	tipoProcesamiento," + _
"	memoriaRam," + _
"	discoDuro," + _
"	observacion" + _
") VALUES( " + _
"@idAplicacion," + _
"	@sistemaOperacional," + _
"	@baseDatos," + _
"	@softwareClienteAplicacion," + _
"	@softwareRedAplicacion," + _
"	@tipoProcesamiento," + _
"	@memoriaRam," + _
"	@discoDuro," + _
"	@observacion" + _
"); SELECT SCOPE_IDENTITY(); "

        Dim cmdParametersBasico(8) As AccesoDatos.CmdParameter

        cmdParametersBasico(0) = New CmdParameter("@sistemaOperacional", requerimiento.TblRequerimientoAplicacion(0).sistemaOperacional)
        cmdParametersBasico(1) = New CmdParameter("@baseDatos", requerimiento.TblRequerimientoAplicacion(0).baseDatos)
        cmdParametersBasico(2) = New CmdParameter("@softwareClienteAplicacion", requerimiento.TblRequerimientoAplicacion(0).softwareClienteAplicacion)
        cmdParametersBasico(3) = New CmdParameter("@softwareRedAplicacion", requerimiento.TblRequerimientoAplicacion(0).softwareRedAplicacion)
        cmdParametersBasico(4) = New CmdParameter("@tipoProcesamiento", requerimiento.TblRequerimientoAplicacion(0).tipoProcesamiento)
        cmdParametersBasico(5) = New CmdParameter("@memoriaRam", requerimiento.TblRequerimientoAplicacion(0).memoriaRam)
        cmdParametersBasico(6) = New CmdParameter("@discoDuro", requerimiento.TblRequerimientoAplicacion(0).discoDuro)
        cmdParametersBasico(7) = New CmdParameter("@observacion", requerimiento.TblRequerimientoAplicacion(0).observacion)
        cmdParametersBasico(8) = New CmdParameter("@idAplicacion", requerimiento.TblRequerimientoAplicacion(0).idAplicacion)
        ' @idAplicacion is bound last although it is the first column in the INSERT, because the
        ' name, not the position, pairs it with its placeholder. The SCOPE_IDENTITY result becomes
        ' the new idRequerimiento.
        idRequerimiento = CInt(db.ExecuteScalar(sqlAplicacion, CommandType.Text, cmdParametersBasico))
        ' Writing the key back lets a second GuardarRequerimientoAplicacion call with this dataset
        ' update the row instead of inserting another one.
        requerimiento.TblRequerimientoAplicacion(0).idRequerimiento = idRequerimiento
        Return idRequerimiento

    End Function
    ''' <summary>
    ''' Updates the technical columns of an existing requirement. idAplicacion is not in the SET
    ''' list, so the requirement stays attached to the application it was inserted under.
    ''' </summary>
    Private Function ActualizarRequerimiento(ByVal requerimiento As DsRequerimientoAplicacion, ByVal db As IDataBase) As Integer
        Dim sql As String = "UPDATE RequerimientoAplicacion SET " + _
                            "sistemaOperacional = @sistemaOperacional, " + _
                            "baseDatos = @baseDatos, " + _
                            "softwareClienteAplicacion = @softwareClienteAplicacion, " + _
                            "softwareRedAplicacion = @softwareRedAplicacion, " + _
                            "tipoProcesamiento = @tipoProcesamiento, " + _
                            "memoriaRam = @memoriaRam, " + _
                            "discoDuro = @discoDuro, " + _
                            "observacion = @observacion " + _
                            "WHERE idRequerimiento = @idRequerimiento"
        Dim cmdParameters(8) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idRequerimiento", requerimiento.TblRequerimientoAplicacion(0).idRequerimiento)
        cmdParameters(1) = New CmdParameter("@sistemaOperacional", requerimiento.TblRequerimientoAplicacion(0).sistemaOperacional)
        cmdParameters(2) = New CmdParameter("@baseDatos", requerimiento.TblRequerimientoAplicacion(0).baseDatos)
        cmdParameters(3) = New CmdParameter("@softwareClienteAplicacion", requerimiento.TblRequerimientoAplicacion(0).softwareClienteAplicacion)
        cmdParameters(4) = New CmdParameter("@softwareRedAplicacion", requerimiento.TblRequerimientoAplicacion(0).softwareRedAplicacion)
        cmdParameters(5) = New CmdParameter("@tipoProcesamiento", requerimiento.TblRequerimientoAplicacion(0).tipoProcesamiento)
        cmdParameters(6) = New CmdParameter("@memoriaRam", requerimiento.TblRequerimientoAplicacion(0).memoriaRam)
        cmdParameters(7) = New CmdParameter("@discoDuro", requerimiento.TblRequerimientoAplicacion(0).discoDuro)
        cmdParameters(8) = New CmdParameter("@observacion", requerimiento.TblRequerimientoAplicacion(0).observacion)
        db.ExecuteCommand(sql, CommandType.Text, cmdParameters)
        Return requerimiento.TblRequerimientoAplicacion(0).idRequerimiento
    End Function
    ''' <summary>
    ''' Returns every requirement row of the application, possibly several, while
    ''' GuardarRequerimientoAplicacion works on row 0 only. An application without requirements
    ''' yields an empty table.
    ''' </summary>
    Public Function ConsultarRequerimientoPoridAplicacion(ByVal idAplicacion As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoAplicacion Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultarRequerimientoPoridAplicacion
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT * FROM RequerimientoAplicacion WHERE idAplicacion = @idAplicacion "

        Dim dsRequerimiento As DsRequerimientoAplicacion = New DsRequerimientoAplicacion
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cmdParameters(0) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idAplicacion", idAplicacion)
        db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
        dsRequerimiento.TblRequerimientoAplicacion.Merge(ds.Tables(0))
        Return dsRequerimiento
    End Function
    ''' <summary>
    ''' Runs the same query and returns the same typed result as ConsultarAplicacionPoridEstudio:
    ''' all columns of every application of the study.
    ''' </summary>
    Public Function ConsultarAplicacion(ByVal idEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsAplicacion Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultarAplicacion
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT * FROM Aplicacion a WHERE a.idEstudio = @idEstudio"
        Dim dsAplicacion As DsAplicacion = New DsAplicacion
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cmdParameters(0) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
        dsAplicacion.TblAplicacion.Merge(ds.Tables(0))
        Return dsAplicacion
    End Function
#End Region
#Region "DocumentacionAplicacion"
    ''' <summary>
    ''' Insert-or-update on row 0 of TblDocumentacion, keyed by idDocumentacion, using the same null
    ''' and non-positive rule as the other Guardar methods.
    ''' </summary>
    Public Function GuardarDocumentacionAplicacion(ByVal documentacion As DsDocumentacion, ByVal db As IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.GuardarDocumentacionAplicacion
        If Not documentacion.TblDocumentacion(0).IsidDocumentacionNull Then
            If documentacion.TblDocumentacion(0).idDocumentacion > 0 Then
                Return ActualizarDocumentacion(documentacion, db)
            Else
                Return InsertarDocumentacion(documentacion, db)
            End If
        Else
            Return InsertarDocumentacion(documentacion, db)
        End If
    End Function
    ''' <summary>
    ''' Inserts one documentation row for the application in idAplicacion and stores the new
    ''' identity back into row 0, so a second save updates it.
    ''' </summary>
    Private Function InsertarDocumentacion(ByVal documentacion As DsDocumentacion, ByVal db As IDataBase) As Integer
        Dim idDocumentacion As Integer

        Dim sqlDocumentacion As String = _
"INSERT INTO Documentacion (" + _
"	nombreDocumentacion," + _
"	fuenteInformacion," + _
"	destinoInformacion," + _
"	idAplicacion" + _
") VALUES(" + _
"	@nombreDocumentacion," + _
"	@fuenteInformacion," + _
"	@destinoInformacion," + _
"	@idAplicacion" + _
"); SELECT SCOPE_IDENTITY(); "
        Dim cmdParametersDocumentacion(3) As AccesoDatos.CmdParameter
        cmdParametersDocumentacion(0) = New CmdParameter("@nombreDocumentacion", documentacion.TblDocumentacion(0).nombreDocumentacion)
        cmdParametersDocumentacion(1) = New CmdParameter("@fuenteInformacion", documentacion.TblDocumentacion(0).fuenteInformacion)
        cmdParametersDocumentacion(2) = New CmdParameter("@destinoInformacion", documentacion.TblDocumentacion(0).destinoInformacion)
        cmdParametersDocumentacion(3) = New CmdParameter("@idAplicacion", documentacion.TblDocumentacion(0).idAplicacion)
        idDocumentacion = CInt(db.ExecuteScalar(sqlDocumentacion, CommandType.Text, cmdParametersDocumentacion))
        documentacion.TblDocumentacion(0).idDocumentacion = idDocumentacion
        Return idDocumentacion
    End Function
    ''' <summary>
    ''' Unlike ActualizarRequerimiento, this SET list includes idAplicacion. Saving a row with a
    ''' different idAplicacion therefore moves the documentation to that application.
    ''' </summary>
    Private Function ActualizarDocumentacion(ByVal documentacion As DsDocumentacion, ByVal db As IDataBase) As Integer
        Dim sql As String = "UPDATE Documentacion SET " + _
                            "nombreDocumentacion = @nombreDocumentacion, " + _
                            "fuenteInformacion = @fuenteInformacion, " + _
                            "destinoInformacion = @destinoInformacion, " + _
                            "idAplicacion = @idAplicacion " + _
                            "WHERE idDocumentacion = @idDocumentacion"
        Dim cmdParameters(4) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idDocumentacion", documentacion.TblDocumentacion(0).idDocumentacion)
        cmdParameters(1) = New CmdParameter("@nombreDocumentacion", documentacion.TblDocumentacion(0).nombreDocumentacion)
        cmdParameters(2) = New CmdParameter("@fuenteInformacion", documentacion.TblDocumentacion(0).fuenteInformacion)
        cmdParameters(3) = New CmdParameter("@destinoInformacion", documentacion.TblDocumentacion(0).destinoInformacion)
        cmdParameters(4) = New CmdParameter("@idAplicacion", documentacion.TblDocumentacion(0).idAplicacion)
        db.ExecuteCommand(sql, CommandType.Text, cmdParameters)
        Return documentacion.TblDocumentacion(0).idDocumentacion
    End Function
    ''' <summary>
    ''' Returns all documentation rows of the application. An application without any gives an empty
    ''' TblDocumentacion.
    ''' </summary>
    Public Function ConsultarDocumentacionPoridAplicacion(ByVal idAplicacion As Integer) As Com.Alvozo.LogicaNegocio.DsDocumentacion Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultarDocumentacionPoridAplicacion
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT * FROM Documentacion  WHERE idAplicacion = @idAplicacion "
        Dim dsDocumentacion As DsDocumentacion = New DsDocumentacion
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cmdParameters(0) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idAplicacion", idAplicacion)
        db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
        dsDocumentacion.TblDocumentacion.Merge(ds.Tables(0))
        Return dsDocumentacion
    End Function
#End Region
#Region "Reportes"
    ''' <summary>
    ''' Reads only the technical-sheet columns of the study's applications, and an empty result
    ''' means the study has no application yet. Typed columns not selected here stay DBNull in the
    ''' merged rows and throw if read. ISNULL maps a missing origin to 0, the value
    ''' ActualizarAplicacionFichaTecnicaA turns back into NULL.
    ''' </summary>
    Public Function ConsultarExistenciaFichaTecnica(ByVal idEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsAplicacion Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultarExistenciaFichaTecnica
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT a.idAplicacion, a.idEstudio ,ISNULL(a.idOrigenSistema,0) AS  idOrigenSistema, a.fechaInicioProyecto, a.duracionProyecto, a.costoProyecto, a.jefeProyecto, a.participante, a.procesamientoPorLotes, a.procesamientoEnLinea, a.usuarioInterno, a.usuarioExterno FROM Aplicacion a WHERE a.idEstudio = @idEstudio"
        Dim dsAplicacion As DsAplicacion = New DsAplicacion
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cmdParameters(0) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
        dsAplicacion.TblAplicacion.Merge(ds.Tables(0))
        Return dsAplicacion
    End Function
    ''' <summary>
    ''' Runs the stored procedure SP_ReporteCaracterizacionProceso with the study key. The tables
    ''' and columns of the returned DataSet are whatever that procedure selects.
    ''' </summary>
    Public Function ConsultaReporteCaracterizacionProceso(ByVal idEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultaReporteCaracterizacionProceso
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SP_ReporteCaracterizacionProceso"
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cmdParameters(0) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idEstudio", idEstudio)
        ' CommandType.StoredProcedure makes the text a procedure name and passes @idEstudio as its
        ' argument.
        db.ExecuteQuery(ds, sql, CommandType.StoredProcedure, cmdParameters)
        Return ds
    End Function

    ''' <summary>
    ''' Works like ConsultarAplicacionPoridEstudioDS but returns all Aplicacion columns and skips
    ''' the study and company joins, so applications are kept even when those rows are missing.
    ''' Documentation and requirement rows still multiply each application, as in that query.
    ''' </summary>
    Public Function ConsultarAplicacionPoridEstudioReporte(ByVal idEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultarAplicacionPoridEstudioReporte
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT a.*, d.nombreDocumentacion,d.fuenteInformacion,d.destinoInformacion, r.sistemaOperacional,r.baseDatos,r.softwareClienteAplicacion, " + _
                            "r.softwareRedAplicacion,r.tipoProcesamiento,r.memoriaRam, r.discoDuro, r.observacion,o.origenSistema " + _
                            "FROM Aplicacion a " + _
                            "LEFT OUTER JOIN Documentacion d ON d.idAplicacion = a.idAplicacion " + _
                            "LEFT OUTER JOIN RequerimientoAplicacion r ON r.idAplicacion = a.idAplicacion " + _
                            "LEFT OUTER JOIN OrigenSistema o ON o.idOrigenSistema = a.idOrigenSistema " + _
                            "WHERE a.idEstudio = @idEstudio "
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cmdParameters(0) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
        Return ds
    End Function
    ''' <summary>
    ''' Stored-procedure counterpart for the application report. The returned DataSet holds whatever
    ''' SP_ReporteCaracterizacionAplicacion selects for the study.
    ''' </summary>
    Public Function ConsultaReporteCaracterizacionAplicacion(ByVal idEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultaReporteCaracterizacionAplicacion
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SP_ReporteCaracterizacionAplicacion"
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cmdParameters(0) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(ds, sql, CommandType.StoredProcedure, cmdParameters)
        Return ds
    End Function
#End Region

    ''' <summary>
    ''' Fetches one application by key into a typed dataset. An unknown key returns an empty
    ''' TblAplicacion rather than Nothing, so a caller reading row 0 has to check the row count
    ''' first.
    ''' </summary>
    Public Function ConsultarAplicacionPoridAplicacion(ByVal idAplicacion As Integer) As Com.Alvozo.LogicaNegocio.DsAplicacion Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCaracterizacion.ConsultarAplicacionPoridAplicacion
        Dim db As IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT * FROM Aplicacion WHERE idAplicacion = @idAplicacion"
        Dim dsAplicacion As DsAplicacion = New DsAplicacion
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim cmdParameters(0) As CmdParameter
        cmdParameters(0) = New CmdParameter("@idAplicacion", idAplicacion)
        db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)
        dsAplicacion.TblAplicacion.Merge(ds.Tables(0))
        Return dsAplicacion
    End Function

End Class
End Namespace
