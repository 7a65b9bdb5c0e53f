Imports System.Data
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionEmpresa
    ''' <summary>
    ''' Same four-way query set as DaoRastrosCambios, with every variant also filtered by idEstudio.
    ''' </summary>
    Public Class DaoRastrosCambiosEGR : Implements AccesoDatos.ConfiguracionEmpresa.IDaoRastrosCambiosEGR

        ''' <summary>
        ''' Row 0 of TblConsultaCambios carries all criteria, including idEstudio, which every
        ''' branch requires.
        ''' </summary>
        Public Function ConsultarCambiosEnTablaEnEGR(ByVal parametrosConsultaCambios As DsConsultaCambios) As System.Data.DataSet Implements AccesoDatos.ConfiguracionEmpresa.IDaoRastrosCambiosEGR.ConsultarCambiosEnTablaEnEGR

            ' The database service is looked up once here and handed to whichever query helper is
            ' chosen, so each helper runs against this same instance.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The two flags on row 0 choose one of four queries. Both true gives date and user,
            ' only opcionPorFecha gives date, only opcionPorUsuario gives user, and both false
            ' gives the general query. For example, opcionPorFecha = True and opcionPorUsuario =
            ' False goes to the second branch. TblConsultaCambios(0) throws if the table has no
            ' rows.
            If parametrosConsultaCambios.TblConsultaCambios(0).opcionPorFecha And parametrosConsultaCambios.TblConsultaCambios(0).opcionPorUsuario Then

                Return ConsultarCambiosEnTablaEGRPorFechaYUsuario(parametrosConsultaCambios, db)

            ElseIf parametrosConsultaCambios.TblConsultaCambios(0).opcionPorFecha And Not parametrosConsultaCambios.TblConsultaCambios(0).opcionPorUsuario Then

                Return ConsultarCambiosEnTablaEGRPorFecha(parametrosConsultaCambios, db)

            ElseIf Not parametrosConsultaCambios.TblConsultaCambios(0).opcionPorFecha And parametrosConsultaCambios.TblConsultaCambios(0).opcionPorUsuario Then

                Return ConsultarCambiosEnTablaEGRPorUsuario(parametrosConsultaCambios, db)

            Else

                Return ConsultarCambiosEnTablaEGRGeneral(parametrosConsultaCambios, db)

            End If


        End Function

        ''' <summary>
        ''' Duplicates the check in DaoRastrosCambios. Changes to the admitted characters should be
        ''' made in both classes.
        ''' </summary>
        Private Shared Function ValidarNombreTabla(ByVal nombreTabla As String) As String
            ' Nothing skips the check and comes back unchanged. Because of the * quantifier, an
            ' empty string also matches. A name such as "Esquema.Clientes" passes, while
            ' "Clientes;X" or "Clientes X" throws, since only word characters and dots are
            ' admitted.
            If nombreTabla IsNot Nothing AndAlso Not Regex.IsMatch(nombreTabla, "^[\w\.]*$") Then
                Throw New ArgumentException("Nombre de tabla no válido.", "nombreTabla")
            End If
            Return nombreTabla
        End Function

        ''' <summary>
        ''' Duplicates the check in DaoRastrosCambios. The caller supplies the parenthesised list,
        ''' e.g. "(3, 7)".
        ''' </summary>
        Private Shared Function ValidarIdsUsuarios(ByVal idsUsuarios As String) As String
            ' Only digits, whitespace, commas, parentheses and hyphens are admitted, so "(3, 7)"
            ' passes and "(3) OR 1=1" throws. Nothing is returned as is, without checking.
            If idsUsuarios IsNot Nothing AndAlso Not Regex.IsMatch(idsUsuarios, "^[\d\s,()\-]*$") Then
                Throw New ArgumentException("Lista de usuarios no válida.", "idsUsuarios")
            End If
            Return idsUsuarios
        End Function

        ''' <summary>
        ''' Builds a query filtered by company, study, operation type, an inclusive date range and a
        ''' list of users. It then fills a new DataSet with the result.
        ''' </summary>
        Private Function ConsultarCambiosEnTablaEGRPorFechaYUsuario(ByVal parametrosConsultaCambios As DsConsultaCambios, ByVal db As IDataBase) As DataSet

            Dim sSql As String
            Dim ds As DataSet
            ' Five parameters: the four of the date-and-user query plus @idEstudio.
            Dim params(4) As CmdParameter


            ' A table name cannot be passed as a command parameter, so it is validated and then
            ' concatenated, with the suffix "_AUD" added. For nombreTabla "Clientes", the query
            ' reads from Clientes_AUD.
            Dim sSqlConTabla As String = "SELECT * FROM " & ValidarNombreTabla(parametrosConsultaCambios.TblConsultaCambios(0).nombreTabla) & "_AUD "
            ' The trailing "(" is closed by the " )" appended in sSqlCondicionesUsuarios, so the
            ' two strings must change together. BETWEEN includes both fechaDe and fechaHasta.
            Dim sSqlCondiciones As String = "WHERE idEmpresa=@idEmpresa AND idEstudio=@idEstudio AND tipoOperacion=@tipoOperacion AND fecha BETWEEN @fechaDe AND @fechaHasta AND ("
            ' The user list goes into the SQL text itself, not into a parameter, which is why it
            ' is validated first. With idsUsuarios "(3, 7)" the combined condition ends "AND
            ' (idUsuario IN (3, 7) )".
            Dim sSqlCondicionesUsuarios As String = "idUsuario IN " & ValidarIdsUsuarios(parametrosConsultaCambios.TblConsultaCambios(0).idsUsuarios) & " )"


            ' The order of the parts is fixed: FROM clause, then the WHERE conditions that open
            ' the parenthesis, then the user clause that closes it.
            sSql = sSqlConTabla & sSqlCondiciones & sSqlCondicionesUsuarios
            ds = New DataSet

            ' Every parameter value comes from row 0, the same row whose flags selected this
            ' branch.
            params(0) = New CmdParameter("@idEmpresa", parametrosConsultaCambios.TblConsultaCambios(0).idEmpresa)
            params(1) = New CmdParameter("@tipoOperacion", parametrosConsultaCambios.TblConsultaCambios(0).tipoOperacion)
            params(2) = New CmdParameter("@fechaDe", parametrosConsultaCambios.TblConsultaCambios(0).fechaDe)
            params(3) = New CmdParameter("@fechaHasta", parametrosConsultaCambios.TblConsultaCambios(0).fechaHasta)
            params(4) = New CmdParameter("@idEstudio", parametrosConsultaCambios.TblConsultaCambios(0).idEstudio)

            ' The results arrive in ds, which ExecuteQuery receives, and the method then returns
            ' that same DataSet.
            db.ExecuteQuery(ds, sSql, CommandType.Text, params)

            Return ds

        End Function

        ''' <summary>
        ''' This is the date-only variant. It has the same WHERE clause as the date-and-user query
        ''' but no user clause, so no parenthesis is opened.
        ''' </summary>
        Private Function ConsultarCambiosEnTablaEGRPorFecha(ByVal parametrosConsultaCambios As DsConsultaCambios, ByVal db As IDataBase) As DataSet

            Dim sSql As String
            Dim ds As DataSet
            ' Five parameters: company, operation, both dates and study.
            Dim params(4) As CmdParameter


            Dim sSqlConTabla As String = "SELECT * FROM " & ValidarNombreTabla(parametrosConsultaCambios.TblConsultaCambios(0).nombreTabla) & "_AUD "
            ' The trailing space lets the conditions follow the FROM clause directly, with nothing
            ' appended after them.
            Dim sSqlCondiciones As String = "WHERE idEmpresa=@idEmpresa AND idEstudio=@idEstudio AND tipoOperacion=@tipoOperacion AND fecha BETWEEN @fechaDe AND @fechaHasta "

            ds = New DataSet
            sSql = sSqlConTabla & sSqlCondiciones

            params(0) = New CmdParameter("@idEmpresa", parametrosConsultaCambios.TblConsultaCambios(0).idEmpresa)
            params(1) = New CmdParameter("@tipoOperacion", parametrosConsultaCambios.TblConsultaCambios(0).tipoOperacion)
            params(2) = New CmdParameter("@fechaDe", parametrosConsultaCambios.TblConsultaCambios(0).fechaDe)
            params(3) = New CmdParameter("@fechaHasta", parametrosConsultaCambios.TblConsultaCambios(0).fechaHasta)
            params(4) = New CmdParameter("@idEstudio", parametrosConsultaCambios.TblConsultaCambios(0).idEstudio)

            db.ExecuteQuery(ds, sSql, CommandType.Text, params)

            Return ds

        End Function

        ''' <summary>
        ''' This is the user-only variant, filtered by company, study, operation type and the
        ''' inlined user list, with no date range. fechaDe and fechaHasta are not read.
        ''' </summary>
        Private Function ConsultarCambiosEnTablaEGRPorUsuario(ByVal parametrosConsultaCambios As DsConsultaCambios, ByVal db As IDataBase) As DataSet


            Dim sSql As String
            Dim ds As DataSet
            ' Three parameters, because this variant has no date range.
            Dim params(2) As CmdParameter

            Dim sSqlConTabla As String = "SELECT * FROM " & ValidarNombreTabla(parametrosConsultaCambios.TblConsultaCambios(0).nombreTabla) & "_AUD "
            ' The opening "(" pairs with the " )" in sSqlCondicionesUsuarios.
            Dim sSqlCondiciones As String = "WHERE idEmpresa=@idEmpresa AND idEstudio=@idEstudio AND tipoOperacion=@tipoOperacion AND ("
            Dim sSqlCondicionesUsuarios As String = "idUsuario IN " & ValidarIdsUsuarios(parametrosConsultaCambios.TblConsultaCambios(0).idsUsuarios) & " )"


            ds = New DataSet
            ' The parenthesis opened at the end of sSqlCondiciones is closed by
            ' sSqlCondicionesUsuarios. With "(3, 7)" the text ends "AND (idUsuario IN (3, 7) )".
            sSql = sSqlConTabla & sSqlCondiciones & sSqlCondicionesUsuarios

            params(0) = New CmdParameter("@idEmpresa", parametrosConsultaCambios.TblConsultaCambios(0).idEmpresa)
            params(1) = New CmdParameter("@tipoOperacion", parametrosConsultaCambios.TblConsultaCambios(0).tipoOperacion)
            params(2) = New CmdParameter("@idEstudio", parametrosConsultaCambios.TblConsultaCambios(0).idEstudio)


            db.ExecuteQuery(ds, sSql, CommandType.Text, params)

            Return ds

        End Function

        ''' <summary>
        ''' This is the fallback when neither flag is set. It uses only the three equality filters,
        ''' so every change row for that company, study and operation type in the _AUD table is
        ''' returned.
        ''' </summary>
        Private Function ConsultarCambiosEnTablaEGRGeneral(ByVal parametrosConsultaCambios As DsConsultaCambios, ByVal db As IDataBase) As DataSet

            Dim sSql As String
            Dim ds As DataSet
            ' Three parameters: company, operation and study, with no date or user filter.
            Dim params(2) As CmdParameter

            ' The table name goes through the same validation as in the other three variants,
            ' because it is concatenated into the SQL text in every case.
            Dim sSqlConTabla As String = "SELECT * FROM " & ValidarNombreTabla(parametrosConsultaCambios.TblConsultaCambios(0).nombreTabla) & "_AUD "
            Dim sSqlCondiciones As String = "WHERE idEmpresa=@idEmpresa AND idEstudio=@idEstudio AND tipoOperacion=@tipoOperacion "

            ds = New DataSet
            sSql = sSqlConTabla & sSqlCondiciones

            params(0) = New CmdParameter("@idEmpresa", parametrosConsultaCambios.TblConsultaCambios(0).idEmpresa)
            params(1) = New CmdParameter("@tipoOperacion", parametrosConsultaCambios.TblConsultaCambios(0).tipoOperacion)
            params(2) = New CmdParameter("@idEstudio", parametrosConsultaCambios.TblConsultaCambios(0).idEstudio)

            ' The three parameters match the three placeholders in sSqlCondiciones. Adding a
            ' filter there needs a matching entry here and a larger params array.
            db.ExecuteQuery(ds, sSql, CommandType.Text, params)

            Return ds

        End Function


    End Class

End Namespace
