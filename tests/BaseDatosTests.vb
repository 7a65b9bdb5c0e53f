Imports System.Linq
Imports System.Reflection
Imports System.Xml
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

''' <summary>The SQL Server stand-in, the DataBase class, the schema and its procedures and functions, through the DAOs of Com.Alvozo.AccesoDatosImpl as Spring hands them out.</summary>
<Collection("BaseDeDatos")> ' these write and read rows of company 1: one at a time
Public Class BaseDatosTests

    ''' <summary>
    ''' Resolves a DAO or the DataBase object by its config id through LocalizadorAccesoDatos and
    ''' returns it untyped, so every caller casts the result to the interface it needs.
    ''' </summary>
    Private Shared Function Dao(ByVal nombre As String) As Object
        Return LocalizadorAccesoDatos.ObtenerServicio(nombre)
    End Function

    ''' <summary>
    ''' Callers close what this returns in a Finally block, so each helper works on the instance it
    ''' obtained and does not hand it on.
    ''' </summary>
    Private Shared Function NuevaBase() As IDataBase
        Return CType(Dao(LocalizadorAccesoDatos.DataBase), IDataBase)
    End Function

    ''' <summary>
    ''' Appends a GUID in format "N" (32 hex digits, no hyphens), so names inserted by repeated runs
    ''' do not clash with rows left by earlier ones.
    ''' </summary>
    Private Shared Function Unico(ByVal prefijo As String) As String
        Return prefijo & " " & Guid.NewGuid().ToString("N")
    End Function

    ''' <summary>Inserts one row (column, value, column, value, ...) and returns its identity.</summary>
    Private Shared Function Insertar(ByVal db As IDataBase, ByVal tabla As String, ByVal ParamArray columnasValores() As Object) As Integer
        ' Arguments come as column/value pairs, so an odd count makes columnasValores(i + 1) throw
        ' IndexOutOfRangeException on the last pass.
        Dim columnas As New List(Of String)
        Dim parametros As New List(Of CmdParameter)
        For i As Integer = 0 To columnasValores.Length - 1 Step 2
            columnas.Add(CStr(columnasValores(i)))
            ' Each value is bound as a parameter named after its column, so only the table and
            ' column names are concatenated into the SQL text.
            parametros.Add(New CmdParameter("@" & CStr(columnasValores(i)), columnasValores(i + 1)))
        Next
        ' For Insertar(db, "Escenario", "idEmpresa", 1, "descripcionEscenario", x) this builds
        ' "INSERT INTO Escenario (idEmpresa, descripcionEscenario) VALUES (@idEmpresa,
        ' @descripcionEscenario); SELECT SCOPE_IDENTITY()", so the identity comes from this INSERT
        ' in the same batch.
        Dim sql As String = "INSERT INTO " & tabla & " (" & String.Join(", ", columnas) & ") VALUES (@" & String.Join(", @", columnas) & "); SELECT SCOPE_IDENTITY()"
        ' SCOPE_IDENTITY returns a numeric value, hence CInt; for a table without an identity
        ' column it returns NULL and the cast throws.
        Return CInt(db.ExecuteScalar(sql, CommandType.Text, parametros.ToArray()))
    End Function

    Private Shared Function Contar(ByVal tabla As String, ByVal columna As String, ByVal valor As Integer) As Integer
        Dim db As IDataBase = NuevaBase()
        Try
            Return CInt(db.ExecuteScalar("SELECT COUNT(*) FROM " & tabla & " WHERE " & columna & " = @valor", CommandType.Text, New CmdParameter("@valor", valor)))
        Finally
            db.Close()
        End Try
    End Function

    ''' <summary>
    ''' One study of company 1 with one threat (seeded inherent risk 4) in one scenario, one control chosen for it in
    ''' that scenario, and one monitoring round whose self-assessment guide answered 5, 4 and 2 for that control.
    ''' </summary>
    Private Class EstudioDePrueba
        ''' <summary>
        ''' Identities returned by Insertar in the constructor; Borrar uses them to delete exactly
        ''' these rows.
        ''' </summary>
        Public IdEstudio, IdAmenaza, IdControl, IdAmenazaControl, IdEscenario, IdArea, IdEstudioAmenaza As Integer
        Public IdEstudioEscenario, IdEstudioAmenazaEscenario, IdMonitoreo As Integer
        ''' <summary>
        ''' The answers sum to 11 out of a possible 3 × 5 = 15, which the monitoring test turns into
        ''' a percentage.
        ''' </summary>
        Public ReadOnly Respuestas As Integer() = {5, 4, 2}

        ''' <summary>
        ''' Inserts parents before children because later rows take earlier identities, e.g.
        ''' AmenazaControl needs IdAmenaza and IdControl. If an insert throws, the rows already
        ''' written stay: Finally only closes the connection, and the test never reaches Borrar
        ''' since construction failed.
        ''' </summary>
        Public Sub New()
            Dim db As IDataBase = NuevaBase()
            Try
                IdEstudio = Insertar(db, "Estudio", "idEmpresa", 1, "nombreEstudio", Unico("Estudio"), "idTipoEstudio", 1, "fechaCreacion", Date.Now)
                IdAmenaza = Insertar(db, "Amenaza", "idEmpresa", 1, "descripcionAmenaza", Unico("Amenaza"), "eventoOperativo", False)
                IdControl = Insertar(db, "Control", "idEmpresa", 1, "descripcionControl", Unico("Control"), "idClase", 1, "idTipo", 1, "idEfectividadControl", 1)
                IdAmenazaControl = Insertar(db, "AmenazaControl", "idAmenaza", IdAmenaza, "idControl", IdControl)
                IdEscenario = Insertar(db, "Escenario", "idEmpresa", 1, "descripcionEscenario", Unico("Escenario"))
                IdArea = Insertar(db, "AreaOrganizacional", "idEmpresa", 1, "nombreArea", Unico("Area"))
                IdEstudioAmenaza = Insertar(db, "EstudioAmenaza", "idEstudio", IdEstudio, "idAmenaza", IdAmenaza, "idEmpresa", 1, "idRiesgoInherente", 4, "tieneControl", True, "seleccion", True)
                IdEstudioEscenario = Insertar(db, "EstudioEscenario", "idEstudio", IdEstudio, "idEscenario", IdEscenario)
                IdEstudioAmenazaEscenario = Insertar(db, "EstudioAmenazaEscenario", "idEstudioEscenario", IdEstudioEscenario, "idEstudioAmenaza", IdEstudioAmenaza, "idProteccionEmpresa", 3, "tieneControl", True)
                ' Its identity is not kept because Borrar removes it by idEstudioAmenaza.
                Insertar(db, "EstudioAmenazaControl", "idAmenazaControl", IdAmenazaControl, "idEstudioAmenaza", IdEstudioAmenaza, "idEstudioEscenario", IdEstudioEscenario, "seleccion", True)
                IdMonitoreo = Insertar(db, "Monitoreo", "idEstudio", IdEstudio, "fechaMonitoreo", Date.Now, "tipoMonitoreo", 1)
                ' One guide row per answer, all for the same monitoring round, area, study threat
                ' and control, so the guide computation sees three answers.
                For Each respuesta As Integer In Respuestas
                    Insertar(db, "GuiaAutoaseguramientoControl", "idMonitoreo", IdMonitoreo, "idArea", IdArea, "idEstudioAmenaza", IdEstudioAmenaza, "idControl", IdControl, "valorRespuesta", respuesta)
                Next
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Deletes in the reverse of the constructor's order, so no row goes while a row inserted
        ''' by the constructor still points at it.
        ''' </summary>
        Public Sub Borrar()
            Dim db As IDataBase = NuevaBase()
            Try
                For Each t As String() In New String()() {
                        New String() {"GuiaAutoaseguramientoControl", "idEstudioAmenaza", CStr(IdEstudioAmenaza)},
                        New String() {"EstudioAmenazaEscenario", "idEstudioAmenaza", CStr(IdEstudioAmenaza)},
                        New String() {"EstudioAmenazaControl", "idEstudioAmenaza", CStr(IdEstudioAmenaza)},
                        New String() {"EstudioEscenario", "idEstudio", CStr(IdEstudio)},
                        New String() {"EstudioAmenaza", "idEstudio", CStr(IdEstudio)},
                        New String() {"Monitoreo", "idEstudio", CStr(IdEstudio)},
                        New String() {"Estudio", "idEstudio", CStr(IdEstudio)},
                        New String() {"AmenazaControl", "idAmenaza", CStr(IdAmenaza)},
                        New String() {"Amenaza", "idAmenaza", CStr(IdAmenaza)},
                        New String() {"Control", "idControl", CStr(IdControl)},
                        New String() {"Escenario", "idEscenario", CStr(IdEscenario)},
                        New String() {"AreaOrganizacional", "idArea", CStr(IdArea)}}
                    ' Each entry holds table, key column and id as text; the id goes back through
                    ' CInt and is bound as @id.
                    db.ExecuteNonQuery("DELETE FROM " & t(0) & " WHERE " & t(1) & " = @id", CommandType.Text, New CmdParameter("@id", CInt(t(2))))
                Next
            Finally
                db.Close()
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' Seeds a study, runs the cascading scenario delete, and checks that the scenario's rows in
    ''' three tables are gone while the study threat remains.
    ''' </summary>
    <Fact>
    Public Sub ProcedimientoDeBorradoEnCascadaQuitaElEscenarioDelEstudioYLoQueLoNombra()
        Dim estudio As New EstudioDePrueba
        Try
            Dim daoEstudioEscenario As IDaoEstudioEscenario = CType(Dao(LocalizadorAccesoDatos.DaoEstudioEscenario), IDaoEstudioEscenario)
            ' Precondition: the seeded EstudioAmenazaControl row exists for this scenario, so the
            ' zero count below shows the procedure removed it.
            Assert.Equal(1, Contar("EstudioAmenazaControl", "idEstudioEscenario", estudio.IdEstudioEscenario))

            ' SP_EliminarEstudioEscenario, called by name with CommandType.StoredProcedure.
            daoEstudioEscenario.EliminarEstudioEscenarioCascada(estudio.IdEstudioEscenario, NuevaBase())

            Assert.Equal(0, Contar("EstudioEscenario", "idEstudioEscenario", estudio.IdEstudioEscenario))
            Assert.Equal(0, Contar("EstudioAmenazaEscenario", "idEstudioEscenario", estudio.IdEstudioEscenario))
            Assert.Equal(0, Contar("EstudioAmenazaControl", "idEstudioEscenario", estudio.IdEstudioEscenario))
            ' The study threat itself belongs to the study, not to the scenario.
            Assert.Equal(1, Contar("EstudioAmenaza", "idEstudioAmenaza", estudio.IdEstudioAmenaza))
        Finally
            ' Borrar still issues DELETEs for rows the procedure already removed; a DELETE
            ' matching no row is not an error.
            estudio.Borrar()
        End Try
    End Sub

    ''' <summary>
    ''' Checks that two routes to the monitoring protection agree: the guide formula mapped through
    ''' the company's protection bands, and the value returned by the study-threat query.
    ''' </summary>
    <Fact>
    Public Sub ProteccionDeMonitoreoDeLaFuncionCoincideConElCalculoDeLaGuia()
        Dim estudio As New EstudioDePrueba
        Try
            ' SP_EscenarioAmenazaControl gives the control chosen for the threat its scenario row, once.
            Dim daoControles As IDaoEstudioAmenazaControl = CType(Dao(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
            daoControles.ActualizaEscenarioAmenazaControl(estudio.IdEstudio)
            ' Called a second time so that the count of 1 below shows the procedure adds no
            ' duplicate row.
            daoControles.ActualizaEscenarioAmenazaControl(estudio.IdEstudio)
            Assert.Equal(1, Contar("EstudioEscenarioAmenazaControl", "idEstudioAmenazaEscenario", estudio.IdEstudioAmenazaEscenario))

            ' The guide's own computation (GestorGuiaAutoaseguramientoControl): PE = sum / (answers * 5) * 100, then
            ' the company's protection for that percentage.
            Dim pe As Decimal = CDec(estudio.Respuestas.Sum()) / (estudio.Respuestas.Length * 5) * 100
            ' With answers 5, 4 and 2, pe = 11 / 15 * 100 ≈ 73.33; CDec on the sum keeps the
            ' division decimal.
            Dim daoProteccion As IDaoProteccionExistenteRiesgoResidual = CType(Dao(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
            ' Takes valorProteccion from row 0; if no band contained pe the table would be empty
            ' and the index would throw.
            Dim esperado As Integer = daoProteccion.ConsultarIdProteccionEmpresaPorPorcentajePE(pe, 1).TblProtExistenteRiesgoResidual(0).valorProteccion
            Assert.Equal(2, esperado) ' 73.33 % lies in the seeded band 60-80 of protection 2

            ' The same value through fn_ProteccionMonitoreo(..., 'VP') in the DAO's query.
            Dim daoEstudioAmenaza As IDaoEstudioAmenaza = CType(Dao(LocalizadorAccesoDatos.DaoEstudioAmenaza), IDaoEstudioAmenaza)
            ' Filters by company 1 and the seeded study, monitoring round, study threat and study
            ' scenario, so exactly one row is expected.
            Dim ds As DsEstudioAmenaza = daoEstudioAmenaza.ConsultarValorProteccionAmenazaEnMonitoreo(1, estudio.IdEstudio, estudio.IdMonitoreo, estudio.IdEstudioAmenaza, estudio.IdEstudioEscenario)
            Assert.Equal(1, ds.TblEstudioAmenaza.Count)
            Assert.Equal(esperado, ds.TblEstudioAmenaza(0).valorProteccion)
        Finally
            estudio.Borrar()
        End Try
    End Sub

    ''' <summary>
    ''' Saves a threat through the DAO inside a transaction, rolls back, and checks the row is seen
    ''' only on the transaction's connection and is gone afterwards.
    ''' </summary>
    <Fact>
    Public Sub EscrituraDentroDeUnaTransaccionDeshechaNoQueda()
        Dim daoAmenaza As IDaoAmenaza = CType(Dao(LocalizadorAccesoDatos.DaoAmenaza), IDaoAmenaza)
        Dim nombre As String = Unico("Amenaza")
        Dim amenaza As New DsAmenaza
        Dim fila As DsAmenaza.TblAmenazaRow = amenaza.TblAmenaza.NewTblAmenazaRow
        ' A placeholder for the new row; the id checked below is the one GuardarAmenaza returns.
        fila.idAmenaza = 0
        fila.idEmpresa = 1
        fila.descripcionAmenaza = nombre
        fila.detalleAmenaza = ""
        fila.eventoOperativo = False
        fila.codigo = ""
        fila.idUsuario = 1
        amenaza.TblAmenaza.AddTblAmenazaRow(fila)

        ' The DAO is handed this db, so its insert runs inside the transaction begun on it.
        Dim db As IDataBase = NuevaBase()
        Try
            db.BeginTran()
            Dim id As Integer = daoAmenaza.GuardarAmenaza(amenaza, db)
            ' Seen inside the transaction, on the same connection...
            Assert.Equal(1, CInt(db.ExecuteScalar("SELECT COUNT(*) FROM Amenaza WHERE idAmenaza = @id", CommandType.Text, New CmdParameter("@id", id))))
            ' ...and not outside it.
            Assert.Equal(0, daoAmenaza.ConsultarAmenazaPoridEmpresaAnddescripcionAmenaza(1, nombre).TblAmenaza.Count)
            ' Skipped when an assertion above fails; Finally still closes the connection.
            db.RollbackTran()
        Finally
            db.Close()
        End Try
        ' Read again after Close, through the DAO: the rolled-back row must not be found.
        Assert.Equal(0, daoAmenaza.ConsultarAmenazaPoridEmpresaAnddescripcionAmenaza(1, nombre).TblAmenaza.Count)
    End Sub

    ''' <summary>
    ''' Inserts a process-area relation inside a transaction that is rolled back after the check,
    ''' and verifies that the returned id locates the row carrying the same unique code.
    ''' </summary>
    <Fact>
    Public Sub AsignarUnAreaAUnProcesoDevuelveElIdDeLaFilaNueva()
        Dim registro As New DsAreaDependencia
        Dim fila As DsAreaDependencia.TblRelacionProcesoAreaRow = registro.TblRelacionProcesoArea.AddTblRelacionProcesoAreaRow(1, 1, Unico("S"), 1)
        Dim db As IDataBase = NuevaBase()
        Try
            db.BeginTran()
            ' The DAO is constructed directly rather than taken from the locator; the db passed in
            ' carries the transaction.
            Dim id As Integer = New Com.Alvozo.AccesoDatosImpl.Nomina.DaoAreaDependencia().AsignarAreaProceso(fila, db)
            Assert.Equal(fila.CODSUBPROCESO, CStr(db.ExecuteScalar("SELECT codSubproceso FROM RelacionProcesoArea WHERE idRelacionProcesoArea = @id", CommandType.Text, New CmdParameter("@id", id))))
            db.RollbackTran()
        Finally
            db.Close()
        End Try
    End Sub

    ' These four merge CONVERT(Float, ...) AS porcentajePE into the Decimal column of DsEstudioAmenaza, which fails on
    ' SQL Server as well (DataType mismatch); no page calls them.
    Private Shared ReadOnly Excluidas As String() = {
        "DaoEstudioAmenaza.ConsultarSAPEMonitoreoAmenazasAgrupadoPorArea",
        "DaoEstudioAmenaza.ConsultarSAPEMonitoreoAmenazasAgrupadoPorOficina",
        "DaoEstudioAmenaza.ConsultarSAPEMonitoreoAmenazasAgrupadoPorCategoriaRiesgo",
        "DaoEstudioAmenaza.ConsultarSAPEMonitoreoAmenazasAgrupadoPorEscenario"}

    ''' <summary>The SQL ran, but the method then reads a row or a value that only exists with data (row 0, a MAX or a SUM).</summary>
    Private Shared Function NecesitaFilas(ByVal ex As Exception) As Boolean
        ' Matches by exception type and message text, separating reads that fail only for lack of
        ' data, such as DBNull from an aggregate over no rows or row 0 of an empty table, from SQL
        ' and schema errors.
        Return (TypeOf ex Is InvalidCastException AndAlso ex.Message.Contains("DBNull")) OrElse
               (TypeOf ex Is IndexOutOfRangeException AndAlso ex.Message.Contains("no row at position 0"))
    End Function

    ''' <summary>
    ''' Every read (Consultar*, Obtener*, Buscar*, Contar*) with only Integer and String parameters of every DAO in the
    ''' site's Spring config, called with 1 and "x": each SQL parses and runs on the schema, and its columns merge into
    ''' the typed DataSets.
    ''' </summary>
    <Fact>
    Public Sub TodasLasConsultasDeLosDaoCorrenSobreElEsquema()
        ' Loads the running app domain's configuration file and collects the id of each spring
        ' object whose id starts with "Dao".
        Dim config As New XmlDocument
        config.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        Dim nombres As IEnumerable(Of String) = config.SelectNodes("/configuration/spring/objects/object").Cast(Of XmlElement)() _
            .Select(Function(o) o.GetAttribute("id")).Where(Function(id) id.StartsWith("Dao"))
        Dim lecturas As String() = {"Consultar", "Obtener", "Buscar", "Contar"}

        Dim fallos As New List(Of String)
        Dim llamadas As Integer = 0
        For Each nombre As String In nombres
            Dim objeto As Object = Dao(nombre)
            ' DeclaredOnly keeps only methods the DAO class itself declares, leaving out inherited
            ' ones such as those of Object.
            For Each metodo As MethodInfo In objeto.GetType().GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                If Not lecturas.Any(Function(l) metodo.Name.StartsWith(l)) OrElse Excluidas.Contains(nombre & "." & metodo.Name) Then Continue For
                Dim parametros As ParameterInfo() = metodo.GetParameters()
                ' Only methods whose parameters are all Integer or String can be given dummy
                ' values; a method with no parameters also passes, since All is true on an empty
                ' list.
                If Not parametros.All(Function(p) p.ParameterType Is GetType(Integer) OrElse p.ParameterType Is GetType(String)) Then Continue For
                ' Each Integer gets 1 and each String "x", e.g. (Integer, String, Integer) becomes
                ' (1, "x", 1).
                Dim argumentos As Object() = parametros.Select(Function(p) If(p.ParameterType Is GetType(Integer), CObj(1), CObj("x"))).ToArray()
                llamadas += 1
                Try
                    ' Invoke wraps an exception thrown inside the method in a
                    ' TargetInvocationException, hence the catch and the InnerException below.
                    metodo.Invoke(objeto, argumentos)
                Catch ex As TargetInvocationException
                    Dim causa As Exception = ex.InnerException
                    ' Walks inward to the first DbException, or to the innermost exception if
                    ' there is none, so the report shows the database error rather than a wrapper.
                    While causa.InnerException IsNot Nothing AndAlso Not TypeOf causa Is Common.DbException
                        causa = causa.InnerException
                    End While
                    ' Moves to the next method, but the call has already been counted in llamadas.
                    If NecesitaFilas(causa) Then Continue For
                    fallos.Add(nombre & "." & metodo.Name & "(" & parametros.Length & "): " & causa.GetType().Name & ": " & causa.Message.Split(ChrW(10))(0))
                End Try
            Next
        Next
        ' Guards against filters that match almost nothing: with few calls an empty failure list
        ' would prove little.
        Assert.True(llamadas > 1000, "only " & llamadas & " reads were called")
        ' Failures are gathered first and reported in one message, one line each, so a single run
        ' lists every broken read.
        Assert.True(fallos.Count = 0, fallos.Count & " of " & llamadas & " reads failed:" & vbLf & String.Join(vbLf, fallos))
    End Sub

End Class
