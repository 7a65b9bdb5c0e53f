' Manages which risk model (ModRiesgo) a company uses for its continuity plan and which risk
' categories (CategoriaBcp) are attached to that choice. A model counts as chosen while its
' seleccionBcp is non-NULL. Clearing the choice sets seleccionBcpAnterior, which
' ConsultarCambioModeloRiesgoRespectoAultimoMonitoreo reports until
' ActualizarSeleccionModeloParaNuevoMonitoreo resets it company-wide, so those calls are meant to
' run in that order. Categories are inserted, toggled through activo or deleted outright. Writes
' and the existence check use a caller-supplied IDataBase; the other queries get one from
' LocalizadorAccesoDatos and merge into typed DataSets.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio

Namespace PlanContinuidadNegocio
Public Class DaoModeloRiesgoBcp
    Implements IDaoModeloRiesgoBcp
    ''' <summary>
    ''' Writes seleccionBcp only for the first row of TblModRiesgo; any further rows are ignored,
    ''' and an empty table makes the index throw.
    ''' </summary>
    Public Sub GuardarSeleccionModeloRiesgoParaBCP(modeloRiesgoBcp As DsModRiesgo, db As IDataBase) Implements IDaoModeloRiesgoBcp.GuardarSeleccionModeloRiesgoParaBCP
        Dim sql = "UPDATE ModRiesgo SET " & _
             "seleccionBcp = @seleccionBcp " & _
             "WHERE idModRiesgo = @idModRiesgo"

        Dim parameters = New CmdParameter(1) {}
        parameters(0) = New CmdParameter("@idModRiesgo", modeloRiesgoBcp.TblModRiesgo(0).idModRiesgo)
        parameters(1) = New CmdParameter("@seleccionBcp", modeloRiesgoBcp.TblModRiesgo(0).seleccionBcp)

        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    Public Function ConsultarSiYaSeHaSeleccionadoModeloDeRiesgoPorEmpresa(idEmpresa As Integer) As DsModRiesgo Implements IDaoModeloRiesgoBcp.ConsultarSiYaSeHaSeleccionadoModeloDeRiesgoPorEmpresa
        Dim db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Any non-NULL seleccionBcp counts, so a stored false also appears here; an empty result
        ' means the company has no model chosen.
        Dim sql = "SELECT * FROM ModRiesgo" & _
                  " WHERE idEmpresa = @idEmpresa AND seleccionBcp IS NOT NULL"
        Dim dsTemp = New DsModRiesgo()

        Dim ds = New DataSet()
        Dim parameters = New CmdParameter(0) {}
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTemp.TblModRiesgo.Merge(ds.Tables(0))

        Return dsTemp
    End Function

    ''' <summary>
    ''' Flags the model as previously selected and clears its current selection to NULL. The model
    ''' then drops out of ConsultarSiYaSeHaSeleccionadoModeloDeRiesgoPorEmpresa and shows up in
    ''' ConsultarCambioModeloRiesgoRespectoAultimoMonitoreo.
    ''' </summary>
    Public Sub EliminarSeleccionAnteriorDeModeloParaBcp(idModRiesgo As Integer, db As IDataBase) Implements IDaoModeloRiesgoBcp.EliminarSeleccionAnteriorDeModeloParaBcp
        Dim sql = "UPDATE ModRiesgo" & _
                  " SET " & _
                  "seleccionBcpAnterior = @seleccionBcpAnterior, " & _
                  "seleccionBcp = @seleccionBcp " & _
                  "WHERE idModRiesgo = @idModRiesgo"

        Dim parameters = New CmdParameter(2) {}
        parameters(0) = New CmdParameter("@idModRiesgo", idModRiesgo)
        parameters(1) = New CmdParameter("@seleccionBcpAnterior", True)
        parameters(2) = New CmdParameter("@seleccionBcp", DBNull.Value)

        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Adds an active category for the company and returns the new identity from SCOPE_IDENTITY.
    ''' The value is read through ExecuteScalar and converted with CInt before being returned as
    ''' Object.
    ''' </summary>
    Public Function InsertarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp(idCategoriaRiesgo As Integer, idEmpresa As Integer, codigoCategoria As String, db As IDataBase) As Object Implements IDaoModeloRiesgoBcp.InsertarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp
        Dim sql = "INSERT INTO CategoriaBcp (" & vbTab & _
                      "idCategoriaRiesgo, idEmpresa, activo, codigoCategoria " & _
                      ") " & _
                      "VALUES(" & vbTab & _
                      "@idCategoriaRiesgo, @idEmpresa, @activo, @codigoCategoria" & _
                      "); SELECT SCOPE_IDENTITY();"
        Dim parameters = New CmdParameter(3) {}

        parameters(0) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        parameters(1) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(2) = New CmdParameter("@activo", True)
        ' In Visual Basic a Nothing string compares equal to "", so both an empty and a missing
        ' code are stored as NULL.
        If codigoCategoria = "" Then
            parameters(3) = New CmdParameter("@codigoCategoria", DBNull.Value)
        Else
            parameters(3) = New CmdParameter("@codigoCategoria", codigoCategoria)
        End If

        Dim insertido As Integer = CInt(db.ExecuteScalar(sql, CommandType.Text, parameters))

        Return insertido
    End Function

    ''' <summary>
    ''' Removes the company's rows for the category outright, whereas
    ''' InactivarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp keeps them with activo set to
    ''' false.
    ''' </summary>
    Public Sub EliminarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp(idCategoriaRiesgo As Integer, idEmpresa As Integer, db As IDataBase) Implements IDaoModeloRiesgoBcp.EliminarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp
        Dim sql = "DELETE FROM CategoriaBcp" & _
                  " WHERE idCategoriaRiesgo = @idCategoriaRiesgo" & _
                  " AND idEmpresa = @idEmpresa "
        Dim parameters = New CmdParameter(1) {}
        parameters(0) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        parameters(1) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub


    Public Function ConsultarCategoriasPorEmpresaAndSeleccionadasParaBcp(idEmpresa As Integer) As DsCategoriaBcp Implements IDaoModeloRiesgoBcp.ConsultarCategoriasPorEmpresaAndSeleccionadasParaBcp
        Dim db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The LEFT OUTER JOIN keeps every category of the company, and idCategoriaBcp is 0 when no
        ' CategoriaBcp row matches. The join checks neither cb.idEmpresa nor activo, so an
        ' inactive row still gives its non-zero id.
        Dim sql = "SELECT " & _
                        "cr.idCategoriaRiesgo, cr.descripcionCategoria, ISNULL(cb.idCategoriaBcp, 0) as idCategoriaBcp " & _
                    "FROM CategoriaRiesgo cr LEFT OUTER JOIN CategoriaBcp cb ON cr.idCategoriaRiesgo = cb.idCategoriaRiesgo " & _
                    "WHERE cr.idEmpresa = @idEmpresa " & _
                    "ORDER BY cr.idCategoriaRiesgo"
        Dim dsTemp = New DsCategoriaBcp()

        Dim ds = New DataSet()
        Dim parameters = New CmdParameter(0) {}
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTemp.TblCategoriaBcp.Merge(ds.Tables(0))

        Return dsTemp
    End Function

    Public Sub InactivarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp(idCategoriaRiesgo As Integer, idEmpresa As Integer, db As IDataBase) Implements IDaoModeloRiesgoBcp.InactivarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp
        Dim sql = "UPDATE CategoriaBcp SET activo = @activo" & _
                  " WHERE idCategoriaRiesgo = @idCategoriaRiesgo" & _
                  " AND idEmpresa = @idEmpresa"
        Dim parameters = New CmdParameter(2) {}
        parameters(0) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        parameters(1) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(2) = New CmdParameter("@activo", False)

        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    Public Function ConsultarCambioModeloRiesgoRespectoAultimoMonitoreo(idEmpresa As Integer) As DsModRiesgo Implements IDaoModeloRiesgoBcp.ConsultarCambioModeloRiesgoRespectoAultimoMonitoreo
        Dim db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Returns the models flagged by EliminarSeleccionAnteriorDeModeloParaBcp. Once
        ' ActualizarSeleccionModeloParaNuevoMonitoreo clears the flag, this is empty until a model
        ' is flagged again.
        Dim sql = "SELECT * FROM ModRiesgo WHERE idEmpresa = @idEmpresa AND seleccionBcpAnterior = 1"
        Dim dsTemp = New DsModRiesgo()

        Dim ds = New DataSet()
        Dim parameters = New CmdParameter(0) {}
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTemp.TblModRiesgo.Merge(ds.Tables(0))

        Return dsTemp
    End Function

    ''' <summary>
    ''' Sets seleccionBcpAnterior to false on every model of the company, not only the flagged ones.
    ''' </summary>
    Public Sub ActualizarSeleccionModeloParaNuevoMonitoreo(idEmpresa As Integer, db As IDataBase) Implements IDaoModeloRiesgoBcp.ActualizarSeleccionModeloParaNuevoMonitoreo
        Dim sql = "UPDATE ModRiesgo SET seleccionBcpAnterior = @seleccionBcpAnterior" & _
                  " WHERE idEmpresa = @idEmpresa"
        Dim parameters = New CmdParameter(1) {}
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@seleccionBcpAnterior", False)

        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Unlike the other queries, this one runs on the caller's IDataBase. It is empty when the
    ''' company has no CategoriaBcp row for the category, and returns the row whatever its activo
    ''' value.
    ''' </summary>
    Public Function ConsultarExistenciaCategoriaEnCategoriasBcp(idCategoriaRiesgo As Integer, idEmpresa As Integer, db As IDataBase) As DsCategoriaBcp Implements IDaoModeloRiesgoBcp.ConsultarExistenciaCategoriaEnCategoriasBcp

        Dim sql = "SELECT * FROM CategoriaBcp" & _
                  " WHERE idEmpresa = @idEmpresa AND idCategoriaRiesgo = @idCategoriaRiesgo"
        Dim dsTemp = New DsCategoriaBcp()

        Dim ds = New DataSet()
        Dim parameters = New CmdParameter(1) {}
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)

        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)
        dsTemp.TblCategoriaBcp.Merge(ds.Tables(0))

        Return dsTemp
    End Function

    ''' <summary>
    ''' Reactivates the pair by setting activo to true, the counterpart of the inactivation above;
    ''' codigoCategoria is left unchanged.
    ''' </summary>
    Public Sub ActualizarEstadoCategoria(idEmpresa As Integer, idCategoriaRiesgo As Integer, db As IDataBase) Implements IDaoModeloRiesgoBcp.ActualizarEstadoCategoria
        Dim sql = "UPDATE CategoriaBcp SET activo = @activo" & _
                   " WHERE idCategoriaRiesgo = @idCategoriaRiesgo" & _
                   " AND idEmpresa = @idEmpresa"
        Dim parameters = New CmdParameter(2) {}
        parameters(0) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        parameters(1) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(2) = New CmdParameter("@activo", True)

        db.ExecuteCommand(sql, CommandType.Text, parameters)
    End Sub
End Class
End Namespace
