' Queries audit tables named after a base table plus the suffix "_AUD", always filtered by company
' and operation type and optionally by a date range, a list of user ids, or both.
' ConsultarCambiosEnTabla reads the first row of DsConsultaCambios and dispatches on its two
' option flags to one of four private query builders. The table name and user list cannot be bound
' as parameters, so each builder checks them against a regex before concatenating them into the
' SQL text and binds the remaining values. Results come back as the untyped DataSet filled by
' ExecuteQuery, so their columns are those of the audit table.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionEmpresa
    Public Class DaoRastrosCambios : Implements AccesoDatos.ConfiguracionEmpresa.IDaoRastrosCambios

        Public Function ConsultarCambiosEnTabla(ByVal parametrosConsultaCambios As DsConsultaCambios) As DataSet Implements AccesoDatos.ConfiguracionEmpresa.IDaoRastrosCambios.ConsultarCambiosEnTabla


            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Flag truth table: both flags true uses date and user filters, only opcionPorFecha
            ' uses date, only opcionPorUsuario uses users, and neither uses the general query; for
            ' example, fecha=True and usuario=False reaches ConsultarCambiosEnTablaPorFecha.
            If parametrosConsultaCambios.TblConsultaCambios(0).opcionPorFecha And parametrosConsultaCambios.TblConsultaCambios(0).opcionPorUsuario Then

                Return ConsultarCambiosEnTablaPorFechaYUsuario(parametrosConsultaCambios, db)

            ElseIf parametrosConsultaCambios.TblConsultaCambios(0).opcionPorFecha And Not parametrosConsultaCambios.TblConsultaCambios(0).opcionPorUsuario Then

                Return ConsultarCambiosEnTablaPorFecha(parametrosConsultaCambios, db)

            ElseIf Not parametrosConsultaCambios.TblConsultaCambios(0).opcionPorFecha And parametrosConsultaCambios.TblConsultaCambios(0).opcionPorUsuario Then

                Return ConsultarCambiosEnTablaPorUsuario(parametrosConsultaCambios, db)

            Else

                Return ConsultarCambiosEnTablaGeneral(parametrosConsultaCambios, db)

            End If


        End Function

        ''' <summary>
        ''' Only letters, digits, underscore and dots pass, so "dbo.Proceso" becomes
        ''' "dbo.Proceso_AUD"; Nothing and the empty string are returned unchanged, and anything
        ''' else throws ArgumentException before any SQL is built.
        ''' </summary>
        Private Shared Function ValidarNombreTabla(ByVal nombreTabla As String) As String
            If nombreTabla IsNot Nothing AndAlso Not Regex.IsMatch(nombreTabla, "^[\w\.]*$") Then
                Throw New ArgumentException("Nombre de tabla no válido.", "nombreTabla")
            End If
            Return nombreTabla
        End Function

        ''' <summary>
        ''' The list is placed right after IN, so it must carry its own parentheses, for example
        ''' "(3, 7, 12)"; only digits, whitespace, commas, parentheses and hyphens are accepted.
        ''' </summary>
        Private Shared Function ValidarIdsUsuarios(ByVal idsUsuarios As String) As String
            If idsUsuarios IsNot Nothing AndAlso Not Regex.IsMatch(idsUsuarios, "^[\d\s,()\-]*$") Then
                Throw New ArgumentException("Lista de usuarios no válida.", "idsUsuarios")
            End If
            Return idsUsuarios
        End Function

        Private Function ConsultarCambiosEnTablaPorFechaYUsuario(ByVal parametrosConsultaCambios As DsConsultaCambios, ByVal db As IDataBase) As DataSet

            Dim sSql As String
            Dim ds As DataSet
            Dim params(3) As CmdParameter

            Dim sSqlConTabla As String = "SELECT * FROM " & ValidarNombreTabla(parametrosConsultaCambios.TblConsultaCambios(0).nombreTabla) & "_AUD "
            ' The trailing "(" opens a group that the user clause closes, giving for example "...
            ' AND (idUsuario IN (3, 7, 12) )".
            Dim sSqlCondiciones As String = "WHERE idEmpresa=@idEmpresa AND tipoOperacion=@tipoOperacion AND fecha BETWEEN @fechaDe AND @fechaHasta AND ("
            Dim sSqlCondicionesUsuarios As String = "idUsuario IN " & ValidarIdsUsuarios(parametrosConsultaCambios.TblConsultaCambios(0).idsUsuarios) & " )"

            sSql = sSqlConTabla & sSqlCondiciones & sSqlCondicionesUsuarios

            ds = New DataSet

            params(0) = New CmdParameter("@idEmpresa", parametrosConsultaCambios.TblConsultaCambios(0).idEmpresa)
            params(1) = New CmdParameter("@tipoOperacion", parametrosConsultaCambios.TblConsultaCambios(0).tipoOperacion)
            ' BETWEEN includes both ends, so rows dated exactly fechaDe or fechaHasta are
            ' returned.
            params(2) = New CmdParameter("@fechaDe", parametrosConsultaCambios.TblConsultaCambios(0).fechaDe)
            params(3) = New CmdParameter("@fechaHasta", parametrosConsultaCambios.TblConsultaCambios(0).fechaHasta)

            db.ExecuteQuery(ds, sSql, CommandType.Text, params)

            Return ds

        End Function

        ''' <summary>
        ''' Same as the date-and-user query without the user group, so no parenthesis is opened
        ''' here.
        ''' </summary>
        Private Function ConsultarCambiosEnTablaPorFecha(ByVal parametrosConsultaCambios As DsConsultaCambios, ByVal db As IDataBase) As DataSet

            Dim sSql As String
            Dim ds As DataSet
            Dim params(3) As CmdParameter

            Dim sSqlConTabla As String = "SELECT * FROM " & ValidarNombreTabla(parametrosConsultaCambios.TblConsultaCambios(0).nombreTabla) & "_AUD "
            Dim sSqlCondiciones As String = "WHERE idEmpresa=@idEmpresa AND tipoOperacion=@tipoOperacion AND fecha BETWEEN @fechaDe AND @fechaHasta "

            ds = New DataSet
            sSql = sSqlConTabla & sSqlCondiciones

            params(0) = New CmdParameter("@idEmpresa", parametrosConsultaCambios.TblConsultaCambios(0).idEmpresa)
            params(1) = New CmdParameter("@tipoOperacion", parametrosConsultaCambios.TblConsultaCambios(0).tipoOperacion)
            params(2) = New CmdParameter("@fechaDe", parametrosConsultaCambios.TblConsultaCambios(0).fechaDe)
            params(3) = New CmdParameter("@fechaHasta", parametrosConsultaCambios.TblConsultaCambios(0).fechaHasta)

            db.ExecuteQuery(ds, sSql, CommandType.Text, params)

            Return ds

        End Function

        ''' <summary>
        ''' Only two parameters are bound, because the date placeholders are absent from this SQL
        ''' text.
        ''' </summary>
        Private Function ConsultarCambiosEnTablaPorUsuario(ByVal parametrosConsultaCambios As DsConsultaCambios, ByVal db As IDataBase) As DataSet


            Dim sSql As String
            Dim ds As DataSet
            Dim params(1) As CmdParameter

            Dim sSqlConTabla As String = "SELECT * FROM " & ValidarNombreTabla(parametrosConsultaCambios.TblConsultaCambios(0).nombreTabla) & "_AUD "
            Dim sSqlCondiciones As String = "WHERE idEmpresa=@idEmpresa AND tipoOperacion=@tipoOperacion AND ("
            Dim sSqlCondicionesUsuarios As String = "idUsuario IN " & ValidarIdsUsuarios(parametrosConsultaCambios.TblConsultaCambios(0).idsUsuarios) & " )"

            sSql = sSqlConTabla & sSqlCondiciones & sSqlCondicionesUsuarios

            ds = New DataSet

            params(0) = New CmdParameter("@idEmpresa", parametrosConsultaCambios.TblConsultaCambios(0).idEmpresa)
            params(1) = New CmdParameter("@tipoOperacion", parametrosConsultaCambios.TblConsultaCambios(0).tipoOperacion)

            db.ExecuteQuery(ds, sSql, CommandType.Text, params)

            Return ds

        End Function

        ''' <summary>
        ''' Used when neither flag is set, so only company and operation type restrict the rows.
        ''' </summary>
        Private Function ConsultarCambiosEnTablaGeneral(ByVal parametrosConsultaCambios As DsConsultaCambios, ByVal db As IDataBase) As DataSet

            Dim sSql As String
            Dim ds As DataSet
            Dim params(1) As CmdParameter

            Dim sSqlConTabla As String = "SELECT * FROM " & ValidarNombreTabla(parametrosConsultaCambios.TblConsultaCambios(0).nombreTabla) & "_AUD "
            Dim sSqlCondiciones As String = "WHERE idEmpresa=@idEmpresa AND tipoOperacion=@tipoOperacion "

            ds = New DataSet
            sSql = sSqlConTabla & sSqlCondiciones

            params(0) = New CmdParameter("@idEmpresa", parametrosConsultaCambios.TblConsultaCambios(0).idEmpresa)
            params(1) = New CmdParameter("@tipoOperacion", parametrosConsultaCambios.TblConsultaCambios(0).tipoOperacion)

            db.ExecuteQuery(ds, sSql, CommandType.Text, params)

            Return ds

        End Function


    End Class
End Namespace
