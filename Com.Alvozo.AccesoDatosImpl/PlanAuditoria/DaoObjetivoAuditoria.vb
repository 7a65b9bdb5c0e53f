' Data access for audit objectives (ObjetivoAuditoria) and their links to audit plans. Each query
' method gets the database service from LocalizadorAccesoDatos, runs a parameterized SELECT into a
' plain DataSet, and merges its first table into a new typed DsObjetivoAuditoria, so callers
' always get the typed table back, empty when nothing matches. Saving works differently:
' GuardarObjetivoAuditoria uses the IDataBase the caller passes in, not the locator. It looks only
' at the first row of the typed table and sends that row to either the insert or the update path.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports System.Data.SqlClient
Imports Com.Alvozo.AccesoDatos.PlanAuditoria

Namespace PlanAuditoria
''' <summary>
''' Holds no fields, so each call is independent and builds its own command text, parameters and
''' result sets.
''' </summary>
Public Class DaoObjetivoAuditoria
    Implements IDaoObjetivoAuditoria
    ''' <summary>
    ''' Returns every objective of one company; an unknown idEmpresa gives an empty
    ''' TblObjetivoAuditoria rather than Nothing.
    ''' </summary>
    Public Function ConsultarObjetivosAuditoriaPorEmpresa(ByVal idEmpresa As Integer) As DsObjetivoAuditoria Implements IDaoObjetivoAuditoria.ConsultarObjetivosAuditoriaPorEmpresa
        Dim realizaAuditoria As DsObjetivoAuditoria
        Dim oDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim commandText As String = "SELECT * FROM ObjetivoAuditoria WHERE idEmpresa = @idEmpresa "
        Dim listadoReAudData As DataSet
        Dim parameters As CmdParameter()
        listadoReAudData = New DataSet()
        realizaAuditoria = New DsObjetivoAuditoria()
        parameters = New CmdParameter() {
         New CmdParameter("@idEmpresa", idEmpresa)
 }
        oDb.ExecuteQuery(listadoReAudData, commandText, CommandType.Text, parameters)
        ' ExecuteQuery fills an untyped DataSet, so Tables(0) is copied into the typed table with
        ' Merge to give callers typed row access.
        realizaAuditoria.TblObjetivoAuditoria.Merge(listadoReAudData.Tables(0))
        Return realizaAuditoria
    End Function

    ''' <summary>
    ''' Both the company and the objective id must match, so an id that belongs to another company
    ''' returns an empty table.
    ''' </summary>
    Public Function ConsultarObjetivoAuditoriaPorIdentificadorParaBusqueda(ByVal idObjetivoAuditoria As Integer, ByVal idEmpresa As Integer) As DsObjetivoAuditoria Implements IDaoObjetivoAuditoria.ConsultarObjetivoAuditoriaPorIdentificadorParaBusqueda
        Dim realizaAuditoria As DsObjetivoAuditoria
        Dim oDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim commandText As String = "SELECT * FROM ObjetivoAuditoria WHERE idEmpresa = @idEmpresa AND idObjetivoAuditoria = @idObjetivoAuditoria"
        Dim listadoReAudData As DataSet
        Dim parameters As CmdParameter()
        listadoReAudData = New DataSet()
        realizaAuditoria = New DsObjetivoAuditoria()
        parameters = New CmdParameter() {
         New CmdParameter("@idEmpresa", idEmpresa),
         New CmdParameter("@idObjetivoAuditoria", idObjetivoAuditoria)
 }
        oDb.ExecuteQuery(listadoReAudData, commandText, CommandType.Text, parameters)
        realizaAuditoria.TblObjetivoAuditoria.Merge(listadoReAudData.Tables(0))
        Return realizaAuditoria
    End Function

    ''' <summary>
    ''' Substring search within one company, as opposed to the exact-match query further down.
    ''' </summary>
    Public Function ConsultarObjetivoAuditoriaPorDescripcionParaBusqueda(ByVal descripcionObjetivoAud As String, ByVal idEmpresa As Integer) As DsObjetivoAuditoria Implements IDaoObjetivoAuditoria.ConsultarObjetivoAuditoriaPorDescripcionParaBusqueda
        Dim realizaAuditoria As DsObjetivoAuditoria
        Dim oDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim commandText As String = "SELECT * FROM ObjetivoAuditoria WHERE idEmpresa = @idEmpresa AND descripcionObjetivoAud like @descripcionObjetivoAud"
        Dim listadoReAudData As DataSet
        Dim parameters As CmdParameter()
        listadoReAudData = New DataSet()
        realizaAuditoria = New DsObjetivoAuditoria()
        ' The text is wrapped in % on both sides, so "plan" becomes "%plan%" and matches any
        ' description containing it. Any % or _ typed by the user still acts as a LIKE wildcard.
        parameters = New CmdParameter() {
         New CmdParameter("@idEmpresa", idEmpresa),
         New CmdParameter("@descripcionObjetivoAud", "%" & descripcionObjetivoAud & "%")
 }
        oDb.ExecuteQuery(listadoReAudData, commandText, CommandType.Text, parameters)
        realizaAuditoria.TblObjetivoAuditoria.Merge(listadoReAudData.Tables(0))
        Return realizaAuditoria
    End Function

    ''' <summary>
    ''' Unlike the search by identifier, this query has no idEmpresa filter, so it finds the
    ''' objective whatever company owns it.
    ''' </summary>
    Public Function ConsultarObjetivoAuditoriaPorId(ByVal idObjetivoAuditoria As Integer) As DsObjetivoAuditoria Implements IDaoObjetivoAuditoria.ConsultarObjetivoAuditoriaPorId
        Dim realizaAuditoria As DsObjetivoAuditoria
        Dim oDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim commandText As String = "SELECT * FROM ObjetivoAuditoria WHERE idObjetivoAuditoria = @idObjetivoAuditoria"
        Dim listadoReAudData As DataSet
        Dim parameters As CmdParameter()
        listadoReAudData = New DataSet()
        realizaAuditoria = New DsObjetivoAuditoria()
        parameters = New CmdParameter() {
         New CmdParameter("@idObjetivoAuditoria", idObjetivoAuditoria)
 }
        oDb.ExecuteQuery(listadoReAudData, commandText, CommandType.Text, parameters)
        realizaAuditoria.TblObjetivoAuditoria.Merge(listadoReAudData.Tables(0))
        Return realizaAuditoria
    End Function


    ''' <summary>
    ''' Matches the description with = instead of LIKE, within one company, so only rows with
    ''' exactly that text come back, for example "Plan" but not "Plan anual".
    ''' </summary>
    Public Function ConsultarObjetivoAudPorNombreAndIdEmpresaParaGuarde(ByVal idEmpresa As Integer, _
                                                            ByVal descripcionObjetivoAud As String) As DsObjetivoAuditoria _
                                               Implements IDaoObjetivoAuditoria.ConsultarObjetivoAudPorNombreAndIdEmpresaParaGuarde
        Dim objetivoAuditoria As DsObjetivoAuditoria
        Dim dataset As DataSet
        Dim oDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim commandText As String = "SELECT * FROM ObjetivoAuditoria WHERE idEmpresa = @idEmpresa AND descripcionObjetivoAud = @descripcionObjetivoAud"
        Dim parameters As CmdParameter()

        objetivoAuditoria = New DsObjetivoAuditoria()
        dataset = New DataSet()

        parameters = New CmdParameter() {
                          New CmdParameter("@idEmpresa", idEmpresa),
                          New CmdParameter("@descripcionObjetivoAud", descripcionObjetivoAud)
        }
        oDb.ExecuteQuery(dataset, commandText, CommandType.Text, parameters)
        objetivoAuditoria.TblObjetivoAuditoria.Merge(dataset.Tables(0))
        Return objetivoAuditoria

    End Function

    ''' <summary>
    ''' Permite guardar un objetivo de auditoria.
    ''' </summary>
    ''' <param name="objetivoAud">The objetivo aud.</param>
    ''' <param name="db">The database</param>
    ''' <returns>Int32.</returns>
    Public Function GuardarObjetivoAuditoria(ByVal objetivoAud As DsObjetivoAuditoria, ByVal db As IDataBase) As Integer Implements IDaoObjetivoAuditoria.GuardarObjetivoAuditoria
        ' Decides between insert and update from row 0 alone, so the table must hold at least one
        ' row; a null id or an id of 0 or less inserts, and an id above 0, such as 7, updates. Any
        ' further rows are ignored.
        If Not objetivoAud.TblObjetivoAuditoria(0).IsidObjetivoAuditoriaNull Then
            If objetivoAud.TblObjetivoAuditoria(0).idObjetivoAuditoria > 0 Then
                Return ActualizarObjetivoAuditoria(objetivoAud, db)
            Else
                Return InsertarObjetivoAuditoria(objetivoAud, db)
            End If
        Else
            Return InsertarObjetivoAuditoria(objetivoAud, db)
        End If

    End Function
    ''' <summary>
    ''' Inserta el objetivo de auditoria.
    ''' </summary>
    ''' <param name="objetivoAud">The objetivo aud.</param>
    ''' <param name="db">The database</param>
    ''' <returns>Int32.</returns>
    Private Function InsertarObjetivoAuditoria(ByVal objetivoAud As DsObjetivoAuditoria, ByVal db As IDataBase) As Integer
        ' The INSERT and SELECT SCOPE_IDENTITY() go in one batch, so the scalar result is the
        ' identity created by this insert, not one made by another session.
        Dim commandText As String = "INSERT INTO ObjetivoAuditoria (" & _
                                      "	idEmpresa," & _
                                      "	descripcionObjetivoAud," & _
                                      "	detalleObjetivoAud" & _
                                      ") VALUES(" & _
                                      "	@idEmpresa," & _
                                      "	@descripcionObjetivoAud, " & _
                                      "@detalleObjetivoAud); " & _
                                      "SELECT SCOPE_IDENTITY();"

        Dim parameters As CmdParameter()
        Dim idObjetivoAud As Integer

        parameters = New CmdParameter() {
            New CmdParameter("@idEmpresa", objetivoAud.TblObjetivoAuditoria(0).idEmpresa),
            New CmdParameter("@descripcionObjetivoAud", objetivoAud.TblObjetivoAuditoria(0).descripcionObjetivoAud),
            New CmdParameter("@detalleObjetivoAud", objetivoAud.TblObjetivoAuditoria(0).detalleObjetivoAud)}

        ' ExecuteScalar returns the first column of the first row, the identity from
        ' SCOPE_IDENTITY, and CInt turns it into an Integer. If the identity is too large for
        ' Int32, CInt throws OverflowException.
        idObjetivoAud = CInt(db.ExecuteScalar(commandText, CommandType.Text, parameters))

        ' Writes the new key back into the caller's row, so if the identity is 15, row 0 now has
        ' idObjetivoAuditoria = 15. Another GuardarObjetivoAuditoria call on the same dataset will
        ' then take the update path.
        objetivoAud.TblObjetivoAuditoria(0).idObjetivoAuditoria = idObjetivoAud

        Return idObjetivoAud
    End Function

    ''' <summary>
    ''' Actualizars the objetivo auditoria.
    ''' </summary>
    ''' <param name="objetivoAud">The objetivo aud.</param>
    ''' <param name="db">The database.</param>
    ''' <returns>Int32.</returns>
    Private Function ActualizarObjetivoAuditoria(ByVal objetivoAud As DsObjetivoAuditoria, ByVal db As IDataBase) As Integer
        ' Runs on the caller's db, so it is part of whatever connection or transaction that object
        ' carries.
        Dim commandText As String
        Dim parameters As CmdParameter()
        ' Overwrites the company, description and detail of the row with the given id; the key
        ' column is never changed.
        commandText = "UPDATE ObjetivoAuditoria SET idEmpresa = @idEmpresa, descripcionObjetivoAud = @descripcionObjetivoAud, detalleObjetivoAud = @detalleObjetivoAud WHERE idObjetivoAuditoria = @idObjetivoAuditoria"
        parameters = New CmdParameter() {
            New CmdParameter("@idObjetivoAuditoria", objetivoAud.TblObjetivoAuditoria(0).idObjetivoAuditoria),
            New CmdParameter("@idEmpresa", objetivoAud.TblObjetivoAuditoria(0).idEmpresa),
            New CmdParameter("@descripcionObjetivoAud", objetivoAud.TblObjetivoAuditoria(0).descripcionObjetivoAud),
            New CmdParameter("@detalleObjetivoAud", objetivoAud.TblObjetivoAuditoria(0).detalleObjetivoAud)}
        ' The result of ExecuteCommand is discarded, so an id that matches no row goes unnoticed
        ' here.
        db.ExecuteCommand(commandText, CommandType.Text, parameters)

        ' Returns the id already in the row, not a count of affected rows, so this value matches
        ' what an insert would return.
        Return objetivoAud.TblObjetivoAuditoria(0).idObjetivoAuditoria
    End Function

    ''' <summary>
    ''' Obtener la lista de objetivos de auditoria
    ''' </summary>
    ''' <returns>Return a list of DsObjetivoAuditoria.</returns>
    Function ConsultarObjetivosAudSeleccionados(ByVal idPlanAuditoria As Integer) As DsObjetivoAuditoria _
             Implements IDaoObjetivoAuditoria.ConsultarObjetivosAudSeleccionados

        ' Gets its own database service from the locator, like the other queries, rather than
        ' taking one as a parameter.
        Dim oDb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim valoresPorDefecto As DsObjetivoAuditoria
        Dim sqlComando As String
        Dim listadoValData As DataSet
        Dim parameters As CmdParameter()

        ' Joins through PlanAuditoriaObjetivo, the link table, to get the objectives attached to
        ' one plan. Selecting only o.* keeps the result to ObjetivoAuditoria columns, ready to
        ' merge into the typed table, and ORDER BY sorts them by objective id.
        sqlComando = "SELECT o.* FROM ObjetivoAuditoria o, PlanAuditoriaObjetivo po WHERE po.idPlanAuditoria = @idPlanAuditoria AND po.idObjetivoAuditoria = o.idObjetivoAuditoria ORDER BY o.idObjetivoAuditoria"

        valoresPorDefecto = New DsObjetivoAuditoria()
        listadoValData = New DataSet()
        parameters = New CmdParameter() {New CmdParameter("@idPlanAuditoria", idPlanAuditoria)}

        oDb.ExecuteQuery(listadoValData, sqlComando, CommandType.Text, parameters)

        ' A plan with no linked objectives gives an empty typed table, not Nothing.
        valoresPorDefecto.TblObjetivoAuditoria.Merge(listadoValData.Tables(0))

        Return valoresPorDefecto

    End Function

End Class
End Namespace
