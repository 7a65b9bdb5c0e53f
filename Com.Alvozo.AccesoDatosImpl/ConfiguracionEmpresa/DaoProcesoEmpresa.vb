' Reads, counts and writes ProcesoEmpresa rows, always handing results back as a typed
' DsProcesoEmpresa built by merging the first table of a plain DataSet. The read and count methods
' each obtain their own IDataBase from LocalizadorAccesoDatos and keep nothing in fields, so calls
' share no state. EliminarProceso and GuardarProceso instead run on the IDataBase the caller
' passes in. GuardarProceso looks only at the first row of the typed table and chooses between the
' private insert and update paths. The insert path writes the generated id back into that row.
Imports System.Data
Imports System.Data.SqlClient
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

Namespace ConfiguracionEmpresa


    Public Class DaoProcesoEmpresa : Implements AccesoDatos.ConfiguracionEmpresa.IDaoProcesoEmpresa

        Public Function ConsultarProcesosPorIdEmpresa(ByVal idEmpresa As Integer) As DsProcesoEmpresa Implements AccesoDatos.ConfiguracionEmpresa.IDaoProcesoEmpresa.ConsultarProcesosPorIdEmpresa

            ' A fresh service lookup on every call; the class holds no connection of its own
            ' between methods.
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sSQL As String = "SELECT * FROM ProcesoEmpresa WHERE idEmpresa = @idEmpresa "


            Dim dsProceso As New DsProcesoEmpresa
            Dim ds As New DataSet

            Dim params(0) As CmdParameter

            params(0) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(ds, sSQL, CommandType.Text, params)

            ' Merge copies the untyped rows into the typed table by column name; when nothing
            ' matches, the caller gets an empty typed table, not Nothing.
            dsProceso.TblProcesoEmpresa.Merge(ds.Tables(0))


            Return dsProceso

        End Function

        ''' <summary>
        ''' COUNT(*) always yields exactly one row, so ExecuteScalar returns a number (0 when no
        ''' Estudio row references the process) and CInt only converts it.
        ''' </summary>
        Public Function ContarProcesoEnEstudio(ByVal idProcesoEmpresa As Integer) As Integer Implements AccesoDatos.ConfiguracionEmpresa.IDaoProcesoEmpresa.ContarProcesoEnEstudio

            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sSQL As String = "SELECT COUNT(*) FROM Estudio WHERE idProcesoEmpresa = @idProcesoEmpresa"

            Dim params(0) As CmdParameter

            params(0) = New CmdParameter("@idProcesoEmpresa", idProcesoEmpresa)

            Dim numero As Integer

            numero = CInt(db.ExecuteScalar(sSQL, CommandType.Text, params))

            Return numero


        End Function

        ''' <summary>
        ''' Same pattern as ContarProcesoEnEstudio, but it counts the EventoOperativo rows that
        ''' reference the process.
        ''' </summary>
        Public Function ContarProcesoEnEventoOperativo(ByVal idProcesoEmpresa As Integer) As Integer Implements AccesoDatos.ConfiguracionEmpresa.IDaoProcesoEmpresa.ContarProcesoEnEventoOperativo

            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sSQL As String = "SELECT COUNT(*) FROM EventoOperativo WHERE idProcesoEmpresa = @idProcesoEmpresa"

            Dim params(0) As CmdParameter

            params(0) = New CmdParameter("@idProcesoEmpresa", idProcesoEmpresa)

            Dim numero As Integer

            numero = CInt(db.ExecuteScalar(sSQL, CommandType.Text, params))

            Return numero

        End Function

        ''' <summary>
        ''' Uses the caller's db rather than looking one up, so the delete runs on whatever instance
        ''' the caller controls; it removes only the ProcesoEmpresa row, while the two Contar
        ''' methods report the rows that reference the same id.
        ''' </summary>
        Public Sub EliminarProceso(ByVal idProcesoEmpresa As Integer, ByVal db As IDataBase) Implements AccesoDatos.ConfiguracionEmpresa.IDaoProcesoEmpresa.EliminarProceso

            Dim sSql As String = "DELETE FROM ProcesoEmpresa WHERE idProcesoEmpresa = @idProcesoEmpresa"

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idProcesoEmpresa", idProcesoEmpresa)


            db.ExecuteCommand(sSql, CommandType.Text, params)

        End Sub


        Public Function ConsultarProcesoPorIdProcesoEmpresa(ByVal idProcesoEmpresa As Integer) As DsProcesoEmpresa Implements AccesoDatos.ConfiguracionEmpresa.IDaoProcesoEmpresa.ConsultarProcesoPorIdProcesoEmpresa

            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sSQL As String = "SELECT * FROM ProcesoEmpresa WHERE idProcesoEmpresa = @idProcesoEmpresa "


            Dim dsProceso As New DsProcesoEmpresa
            Dim ds As New DataSet

            Dim params(0) As CmdParameter

            params(0) = New CmdParameter("@idProcesoEmpresa", idProcesoEmpresa)

            db.ExecuteQuery(ds, sSQL, CommandType.Text, params)

            dsProceso.TblProcesoEmpresa.Merge(ds.Tables(0))

            Return dsProceso

        End Function

        ''' <summary>
        ''' Exact equality on the description, unlike ConsultarProcesoPorDescripcion, which does a
        ''' contains match; parameters are bound by name, so their array order need not follow the
        ''' SQL text.
        ''' </summary>
        Public Function ConsultarProcesoPorDescripcionAndIdEmpresa(ByVal descripcionProceso As String, ByVal idEmpresa As Integer) As DsProcesoEmpresa Implements AccesoDatos.ConfiguracionEmpresa.IDaoProcesoEmpresa.ConsultarProcesoPorDescripcionAndIdEmpresa

            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sSQL As String = "SELECT * FROM ProcesoEmpresa WHERE idEmpresa = @idEmpresa AND descripcionProceso = @descripcionProceso"


            Dim dsProceso As New DsProcesoEmpresa
            Dim ds As New DataSet

            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@descripcionProceso", descripcionProceso)
            params(1) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(ds, sSQL, CommandType.Text, params)

            dsProceso.TblProcesoEmpresa.Merge(ds.Tables(0))

            Return dsProceso

        End Function

        ''' <summary>
        ''' Decision by the first row's id: null goes to insert, greater than 0 goes to update, and
        ''' 0 or negative (for example -1 on a freshly added typed row) goes to insert. The Integer
        ''' id comes back boxed as Object, other rows are ignored, and an empty table fails on index
        ''' 0.
        ''' </summary>
        Public Function GuardarProceso(ByVal proceso As DsProcesoEmpresa, ByVal db As IDataBase) As Object Implements AccesoDatos.ConfiguracionEmpresa.IDaoProcesoEmpresa.GuardarProceso

            ' The null check must come first, because reading a typed column that holds DBNull
            ' throws instead of returning a value.
            If proceso.TblProcesoEmpresa(0).IsidProcesoEmpresaNull = False Then

                If proceso.TblProcesoEmpresa(0).idProcesoEmpresa > 0 Then

                    Return ActualizarProceso(proceso, db)

                Else

                    Return InsertarProceso(proceso, db)

                End If

            Else

                Return InsertarProceso(proceso, db)

            End If


        End Function

        ''' <summary>
        ''' The INSERT and SELECT SCOPE_IDENTITY() run as one batch, so the scalar read is the
        ''' identity generated by this statement's scope.
        ''' </summary>
        Private Function InsertarProceso(ByVal proceso As DsProcesoEmpresa, ByVal db As IDataBase) As Integer

            Dim idProceso As Integer
            Dim params(4) As CmdParameter

            Dim sSQL As String = "INSERT INTO ProcesoEmpresa " & _
                                 "(	idEmpresa,	idMacroproceso,	descripcionProceso, detalleProceso, idTipoMacroproceso) " & _
                                 "VALUES(	@idEmpresa,	@idMacroproceso,	@descripcionProceso, @detalleProceso, @idTipoMacroproceso); SELECT SCOPE_IDENTITY(); "

            params(0) = New CmdParameter("@idEmpresa", proceso.TblProcesoEmpresa(0).idEmpresa)
            ' An idMacroproceso of 0 means "no macroprocess" and is stored as NULL;
            ' ActualizarProceso applies the same rule, and the two must stay in step.
            If proceso.TblProcesoEmpresa(0).idMacroproceso = 0 Then
                params(1) = New CmdParameter("@idMacroproceso", DBNull.Value)
            Else
                params(1) = New CmdParameter("@idMacroproceso", proceso.TblProcesoEmpresa(0).idMacroproceso)
            End If
            params(2) = New CmdParameter("@descripcionProceso", proceso.TblProcesoEmpresa(0).descripcionProceso)
            params(3) = New CmdParameter("@detalleProceso", proceso.TblProcesoEmpresa(0).detalleProceso)
            params(4) = New CmdParameter("@idTipoMacroproceso", proceso.TblProcesoEmpresa(0).idTipoMacroproceso)


            ' SCOPE_IDENTITY() returns a decimal; CInt narrows it to the Integer id.
            idProceso = CInt(db.ExecuteScalar(sSQL, CommandType.Text, params))

            ' Writing the id back means a second GuardarProceso on the same dataset takes the
            ' update branch instead of inserting a duplicate.
            proceso.TblProcesoEmpresa(0).idProcesoEmpresa = idProceso
            Return idProceso

        End Function

        ''' <summary>
        ''' Overwrites all five data columns for the given id and returns that id unchanged; the
        ''' count of affected rows is not checked, so a missing id still returns the id.
        ''' </summary>
        Private Function ActualizarProceso(ByVal proceso As DsProcesoEmpresa, ByVal db As IDataBase) As Integer

            Dim params(5) As CmdParameter

            Dim sSql As String = "UPDATE ProcesoEmpresa SET " & _
                                 "idEmpresa = @idEmpresa, idMacroproceso = @idMacroproceso, descripcionProceso = @descripcionProceso, detalleProceso = @detalleProceso, idTipoMacroproceso = @idTipoMacroproceso " & _
                                 "WHERE idProcesoEmpresa = @idProcesoEmpresa"

            params(0) = New CmdParameter("@idProcesoEmpresa", proceso.TblProcesoEmpresa(0).idProcesoEmpresa)
            params(1) = New CmdParameter("@idEmpresa", proceso.TblProcesoEmpresa(0).idEmpresa)
            If proceso.TblProcesoEmpresa(0).idMacroproceso = 0 Then
                params(2) = New CmdParameter("@idMacroproceso", DBNull.Value)
            Else
                params(2) = New CmdParameter("@idMacroproceso", proceso.TblProcesoEmpresa(0).idMacroproceso)
            End If
            params(3) = New CmdParameter("@detalleProceso", proceso.TblProcesoEmpresa(0).detalleProceso)
            params(4) = New CmdParameter("@descripcionProceso", proceso.TblProcesoEmpresa(0).descripcionProceso)
            params(5) = New CmdParameter("@idTipoMacroproceso", proceso.TblProcesoEmpresa(0).idTipoMacroproceso)


            db.ExecuteCommand(sSql, CommandType.Text, params)

            Return proceso.TblProcesoEmpresa(0).idProcesoEmpresa


        End Function


        ''' <summary>
        ''' Both keys must match, so an id belonging to another company yields an empty typed table.
        ''' </summary>
        Public Function ConsultarProcesoPorIdProcesoEmpresaParaBusqueda(ByVal idProcesoEmpresa As Integer, ByVal idEmpresa As Integer) As DsProcesoEmpresa Implements AccesoDatos.ConfiguracionEmpresa.IDaoProcesoEmpresa.ConsultarProcesoPorIdProcesoEmpresaParaBusqueda

            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sSQL As String = "SELECT * FROM ProcesoEmpresa WHERE idProcesoEmpresa = @idProcesoEmpresa AND idEmpresa = @idEmpresa"


            Dim dsProceso As New DsProcesoEmpresa
            Dim ds As New DataSet

            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@idProcesoEmpresa", idProcesoEmpresa)
            params(1) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(ds, sSQL, CommandType.Text, params)

            dsProceso.TblProcesoEmpresa.Merge(ds.Tables(0))

            Return dsProceso


        End Function

        ''' <summary>
        ''' The contains match wraps the input in %, so "com" finds "Compras" and "Comercial". An
        ''' empty string or Nothing becomes "%%" and returns every process of the company. Any % or
        ''' _ typed by the user also acts as a wildcard.
        ''' </summary>
        Public Function ConsultarProcesoPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcionProceso As String) As DsProcesoEmpresa Implements AccesoDatos.ConfiguracionEmpresa.IDaoProcesoEmpresa.ConsultarProcesoPorDescripcion

            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sSQL As String = "SELECT * FROM ProcesoEmpresa WHERE idEmpresa = @idEmpresa AND descripcionProceso like @descripcionProceso"


            Dim dsProceso As New DsProcesoEmpresa
            Dim ds As New DataSet

            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@descripcionProceso", "%" & descripcionProceso & "%")
            params(1) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(ds, sSQL, CommandType.Text, params)

            dsProceso.TblProcesoEmpresa.Merge(ds.Tables(0))

            Return dsProceso

        End Function


    End Class

End Namespace
