' Reads and edits a company's treatment alternatives, whose display text is stored in
' DescripcionModificada and linked through idDescripcion and idEmpresa. The query methods get
' their IDataBase from the locator and merge the first result table into a fresh
' DsAlternativaTratamiento. The update uses a caller-supplied IDataBase and changes only the
' linked text, never the AlternativaTratamiento row itself.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports LogicaNegocio = Com.Alvozo.LogicaNegocio
Imports AccesoDatos = Com.Alvozo.AccesoDatos

Namespace ConfiguracionElementoSGR
    Public Class DaoAlternativaTratamiento
        Implements IDaoAlternativaTratamiento

        ''' <summary>
        ''' Returns each alternative of the company with its text aliased as Alternativa. An
        ''' alternative without a DescripcionModificada row in the same company is left out by the
        ''' inner join.
        ''' </summary>
        Public Function ConsultarAlternativaTratamiento(ByVal idEmpresa As Integer) As LogicaNegocio.DsAlternativaTratamiento Implements IDaoAlternativaTratamiento.ConsultarAlternativaTratamiento
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim comando As String
            Dim ds As New LogicaNegocio.DsAlternativaTratamiento
            Dim dt As DataSet
            Dim param() As AccesoDatos.CmdParameter

            comando = "SELECT " & _
                      "   at.idAlternativa, " & _
                      "d.texto AS Alternativa, " & _
                      "at.idDescripcion " & _
                      "FROM " & _
                      " DescripcionModificada d, AlternativaTratamiento at " & _
                      "WHERE" & _
                      " at.idDescripcion = d.idDescripcion" & _
                      " and at.idEmpresa = d.idEmpresa" & _
                      " AND at.idEmpresa = @idEmpresa"

            dt = New DataSet

            ReDim param(0)

            param(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(dt, comando, CommandType.Text, param)

            CType(ds.TblAlternativaTratamiento, DataTable).Merge(dt.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Writes fila.Alternativa into DescripcionModificada, matching on idDescripcion only and
        ''' not on idEmpresa. It returns the same row object it received, typed as Object.
        ''' </summary>
        Public Function ActualizarAlternativaTratamiento(ByVal fila As Com.Alvozo.LogicaNegocio.DsAlternativaTratamiento.TblAlternativaTratamientoRow, _
                        ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Object Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAlternativaTratamiento.ActualizarAlternativaTratamiento
            Dim comando As String
            Dim param() As AccesoDatos.CmdParameter

            comando = "UPDATE " & _
                      "DescripcionModificada " & _
                      "SET texto = @Alternativa " & _
                      "WHERE idDescripcion = @idDescripcion"

            ReDim param(1)

            param(0) = New AccesoDatos.CmdParameter("@idDescripcion", fila.idDescripcion)
            param(1) = New AccesoDatos.CmdParameter("@Alternativa", fila.Alternativa)

            ' The affected-row count is not checked, so an idDescripcion with no matching row
            ' passes silently.
            db.ExecuteCommand(comando, CommandType.Text, param)

            Return fila

        End Function


        ''' <summary>
        ''' Exact-text lookup within one company. A non-empty result shows that an alternative with
        ''' that text already exists.
        ''' </summary>
        Public Function ConsultarAlternativaTratamientoPordescripcionAlternativaTratamientoAndidEmpresa(ByVal idEmpresa As Integer, ByVal descripcion As String) As Com.Alvozo.LogicaNegocio.DsAlternativaTratamiento Implements Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAlternativaTratamiento.ConsultarAlternativaTratamientoPordescripcionAlternativaTratamientoAndidEmpresa
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim comando As String
            Dim ds As New LogicaNegocio.DsAlternativaTratamiento
            Dim dt As DataSet
            Dim param() As AccesoDatos.CmdParameter

            ' Only AlternativaTratamiento columns (at.*) are selected, so the merged rows'
            ' Alternativa column stays null. The join on Empresa also drops alternatives whose
            ' company row is missing.
            comando = "SELECT at.*" & _
                      " FROM" & _
                      " AlternativaTratamiento at,DescripcionModificada dm, Empresa e" & _
                      " WHERE at.idEmpresa = @idEmpresa" & _
                      " AND dm.idEmpresa = at.idEmpresa" & _
                      " AND dm.idDescripcion = at.idDescripcion" & _
                      " AND e.idEmpresa = at.idEmpresa" & _
                      " AND dm.texto = @Alternativa"

            dt = New DataSet

            ReDim param(1)

            param(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)
            ' The method's descripcion argument is bound to the @Alternativa placeholder and
            ' compared for equality, not with LIKE.
            param(1) = New AccesoDatos.CmdParameter("@Alternativa", descripcion)

            db.ExecuteQuery(dt, comando, CommandType.Text, param)

            CType(ds.TblAlternativaTratamiento, DataTable).Merge(dt.Tables(0))

            Return ds
        End Function

    End Class
End Namespace
