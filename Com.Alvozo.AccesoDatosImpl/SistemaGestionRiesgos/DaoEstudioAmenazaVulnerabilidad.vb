' Reads and maintains the rows in EstudioAmenazaVulnerabilidad that link a threat study to a
' company's vulnerabilities. The three query methods get their own IDataBase from
' LocalizadorAccesoDatos. Each returns the company's vulnerabilities with a link id, or 0 when
' unlinked, copied into the typed DsEstudioAmenazaVulnerabilidad table. Insert, delete and the
' existence count run on the IDataBase the caller passes in, so the caller decides which
' connection they share. The count method reports whether a study and vulnerability pair already
' has a row, and insert adds a row without making that check itself.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

Namespace SistemaGestionRiesgos
Public Class DaoEstudioAmenazaVulnerabilidad
    Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaVulnerabilidad

#Region "Metodos Públicos"

    ''' <summary>
    ''' Lists every vulnerability of idEmpresa with its link state for one study. The
    ''' idEstudioAmenazaVulnerabilidad column holds the link's key, or 0 when the vulnerability is
    ''' not linked to that study.
    ''' </summary>
    Public Function ConsultarVulnerabilidadesAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaVulnerabilidad _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaVulnerabilidad.ConsultarVulnerabilidadesAmenaza
        ' El uso de left outer join aquí facilita totalmente las cosas.
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio( _
              LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The study filter is in the ON clause, not in WHERE, so unlinked vulnerabilities still
        ' come back with NULL link columns, which ISNULL turns into 0. For example, if
        ' vulnerabilities 4 and 9 exist and only 9 is linked to study 3 as link 15, the rows are
        ' (4, 0) and (9, 15). Moving the filter to WHERE would drop row 4.
        Dim cons As String = _
            "SELECT v.idVulnerabilidad, v.descripcionVulnerabilidad, " & _
            "ISNULL(eav.idEstudioAmenazaVulnerabilidad,0) AS idEstudioAmenazaVulnerabilidad " & _
            "FROM Vulnerabilidad v " & _
            "LEFT OUTER JOIN EstudioAmenazaVulnerabilidad eav " & _
            "ON eav.idVulnerabilidad = v.idVulnerabilidad AND eav.idEstudioAmenaza=@idEstudioAmenaza " & _
            "WHERE v.idEmpresa = @idEmpresa  " & _
            "ORDER BY v.idVulnerabilidad"
        Dim dsResultados As New DsEstudioAmenazaVulnerabilidad
        Dim ds2 As New DataSet
        Dim parms(1) As CmdParameter
        parms(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parms(1) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
        db.ExecuteQuery(ds2, cons, CommandType.Text, parms)
        ' The query first fills an untyped DataSet. Merge then copies its first table into the
        ' typed table, matching columns by name, so the SELECT aliases must keep the typed column
        ' names.
        dsResultados.TblEstudioAmenazaVulnerabilidad.Merge(ds2.Tables(0))

        Return dsResultados

    End Function

    ''' <summary>
    ''' Adds one link row and returns its new identity. It also stores that identity on the given
    ''' row, so the caller's dataset holds the database key.
    ''' </summary>
    Public Function InsertarEstudioAmenazaVulnerabilidad(ByVal estudioAmenazaVulnerabilidad As DsEstudioAmenazaVulnerabilidad.TblEstudioAmenazaVulnerabilidadRow, _
                                                         ByVal db As IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaVulnerabilidad.InsertarEstudioAmenazaVulnerabilidad
        ' The trailing SELECT SCOPE_IDENTITY() returns the key generated by this INSERT in the
        ' same batch, and ExecuteScalar reads it as the first column of the first row.
        Dim cons As String = _
            "INSERT INTO EstudioAmenazaVulnerabilidad (" & _
            "	idEstudioAmenaza," & _
            "	idVulnerabilidad" & _
            ") " & _
            "VALUES(" & _
            "	@idEstudioAmenaza," & _
            "	@idVulnerabilidad" & _
            "); " & _
            "SELECT SCOPE_IDENTITY(); "
        Dim parms(1) As CmdParameter
        parms(0) = New CmdParameter("@idEstudioAmenaza", estudioAmenazaVulnerabilidad.idEstudioAmenaza)
        parms(1) = New CmdParameter("@idVulnerabilidad", estudioAmenazaVulnerabilidad.idVulnerabilidad)
        ' SCOPE_IDENTITY yields a numeric value, and CType converts it to Integer, so a key above
        ' Integer.MaxValue would throw here.
        Dim resultado As Integer = CType(db.ExecuteScalar(cons, CommandType.Text, parms), Integer)
        estudioAmenazaVulnerabilidad.idEstudioAmenazaVulnerabilidad = resultado
        Return resultado

    End Function

    ''' <summary>
    ''' Deletes a link by its own key, not by study and vulnerability. An id that matches no row
    ''' makes the DELETE affect no rows.
    ''' </summary>
    Public Sub EliminarEstudioAmenazaVulnerabilidad(ByVal id As Integer, _
                                                    ByVal db As IDataBase) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaVulnerabilidad.EliminarEstudioAmenazaVulnerabilidad
        Dim cons As String = _
            "DELETE FROM EstudioAmenazaVulnerabilidad WHERE idEstudioAmenazaVulnerabilidad = @idEstudioAmenazaVulnerabilidad"
        Dim parms(0) As CmdParameter
        parms(0) = New CmdParameter("@idEstudioAmenazaVulnerabilidad", id)
        db.ExecuteCommand(cons, CommandType.Text, parms)

    End Sub

    Public Function ConsultarExistenciaRelacionAmenazaVulnerabilidad(ByVal fila As DsEstudioAmenazaVulnerabilidad.TblEstudioAmenazaVulnerabilidadRow, _
                                                                     ByVal db As IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaVulnerabilidad.ConsultarExistenciaRelacionAmenazaVulnerabilidad
        Dim cons As String
        cons = "SELECT COUNT(*) FROM EstudioAmenazaVulnerabilidad WHERE idEstudioAmenaza = @idEstudioAmenaza AND idVulnerabilidad = @idVulnerabilidad"
        Dim parms(1) As CmdParameter
        parms(0) = New CmdParameter("@idEstudioAmenaza", fila.idEstudioAmenaza)
        parms(1) = New CmdParameter("@idVulnerabilidad", fila.idVulnerabilidad)
        ' COUNT(*) gives 0 when the pair is not linked and otherwise the number of matching rows,
        ' so a value above 1 means the pair is stored more than once.
        Return CType(db.ExecuteScalar(cons, CommandType.Text, parms), Integer)
    End Function

    ''' <summary>
    ''' Returns the same result shape as ConsultarVulnerabilidadesAmenaza, limited to
    ''' vulnerabilities whose description contains the given text.
    ''' </summary>
    Public Function ConsultarVulnerabilidadesAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, _
                                                                               ByVal idEmpresa As Integer, _
                                                                               ByVal descripcionVulnerabilidad As String _
                                                                               ) As DsEstudioAmenazaVulnerabilidad Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaVulnerabilidad.ConsultarVulnerabilidadesAmenazaParaBusquedaPorDescripcion
        ' El uso de left outer join aquí facilita totalmente las cosas.
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio( _
              LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim cons As String = _
            "SELECT v.idVulnerabilidad, v.descripcionVulnerabilidad, " & _
            "ISNULL(eav.idEstudioAmenazaVulnerabilidad,0) AS idEstudioAmenazaVulnerabilidad " & _
            "FROM Vulnerabilidad v " & _
            "LEFT OUTER JOIN EstudioAmenazaVulnerabilidad eav " & _
            "ON eav.idVulnerabilidad = v.idVulnerabilidad AND eav.idEstudioAmenaza=@idEstudioAmenaza " & _
            "WHERE v.idEmpresa = @idEmpresa  AND v.descripcionVulnerabilidad like @descripcionVulnerabilidad " & _
            "ORDER BY v.idVulnerabilidad"
        Dim dsResultados As New DsEstudioAmenazaVulnerabilidad
        Dim ds2 As New DataSet
        Dim parms(2) As CmdParameter
        parms(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parms(1) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
        ' The text is wrapped in % so that LIKE matches it anywhere in the description; for
        ' example, "fuga" becomes "%fuga%".
        parms(2) = New CmdParameter("@descripcionVulnerabilidad", "%" & descripcionVulnerabilidad & "%")
        db.ExecuteQuery(ds2, cons, CommandType.Text, parms)
        dsResultados.TblEstudioAmenazaVulnerabilidad.Merge(ds2.Tables(0))

        Return dsResultados

    End Function

    ''' <summary>
    ''' Returns the same result shape, narrowed to one vulnerability id. The table comes back empty
    ''' when that id is not one of idEmpresa's vulnerabilities.
    ''' </summary>
    Public Function ConsultarVulnerabilidadesAmenazaParaBusquedaPorIdVulnerabilidad(ByVal idEstudioAmenaza As Integer, _
                                                                                    ByVal idEmpresa As Integer, _
                                                                                    ByVal idVulnerabilidad As Integer _
                                                                                    ) As DsEstudioAmenazaVulnerabilidad Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaVulnerabilidad.ConsultarVulnerabilidadesAmenazaParaBusquedaPorIdVulnerabilidad
        ' El uso de left outer join aquí facilita totalmente las cosas.
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio( _
              LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim cons As String = _
            "SELECT v.idVulnerabilidad, v.descripcionVulnerabilidad, " & _
            "ISNULL(eav.idEstudioAmenazaVulnerabilidad,0) AS idEstudioAmenazaVulnerabilidad " & _
            "FROM Vulnerabilidad v " & _
            "LEFT OUTER JOIN EstudioAmenazaVulnerabilidad eav " & _
            "ON eav.idVulnerabilidad = v.idVulnerabilidad AND eav.idEstudioAmenaza=@idEstudioAmenaza " & _
            "WHERE v.idEmpresa = @idEmpresa  AND v.idVulnerabilidad = @idVulnerabilidad " & _
            "ORDER BY v.idVulnerabilidad"
        Dim dsResultados As New DsEstudioAmenazaVulnerabilidad
        Dim ds2 As New DataSet
        Dim parms(2) As CmdParameter
        parms(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parms(1) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
        parms(2) = New CmdParameter("@idVulnerabilidad", idVulnerabilidad)
        db.ExecuteQuery(ds2, cons, CommandType.Text, parms)
        dsResultados.TblEstudioAmenazaVulnerabilidad.Merge(ds2.Tables(0))

        Return dsResultados

    End Function

#End Region

End Class
End Namespace
