' Reads and writes rows of the Cargo table through the IDataBase abstraction, moving data in and
' out of the typed DsCargo dataset. GuardarCargo looks only at the first TblCargo row and chooses
' an insert or an update from its idCargo. The insert writes the new identity back into that row.
' Saves and deletes run on an IDataBase handed in by the caller. Every query fetches its own
' IDataBase from LocalizadorAccesoDatos, runs a parameterised SELECT and merges the first result
' table into a fresh DsCargo.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa

Namespace ConfiguracionEmpresa
    Public Class DaoCargo
        Implements IDaoCargo

        ''' <summary>
        ''' Needs at least one row in TblCargo, and any further rows are ignored. A null, zero or
        ''' negative idCargo counts as new: idCargo 7 goes to ActualizarCargo, while 0 or null goes
        ''' to InsertarCargo. Both branches return the cargo's id.
        ''' </summary>
        Public Function GuardarCargo(ByVal cargo As DsCargo, ByVal db As IDataBase) As Integer Implements IDaoCargo.GuardarCargo
            If Not cargo.TblCargo(0).IsidCargoNull Then
                If cargo.TblCargo(0).idCargo > 0 Then
                    Return ActualizarCargo(cargo, db)
                End If
            End If
            Return InsertarCargo(cargo, db)
        End Function

        Private Function InsertarCargo(ByVal cargo As DsCargo, ByVal db As IDataBase) As Integer
            ' The batch inserts the row and then selects SCOPE_IDENTITY(), so ExecuteScalar
            ' returns the identity generated by this insert in this scope and not one produced by
            ' a trigger.
            Dim sql As String = _
"INSERT INTO Cargo (" & _
           "	idEmpresa," & _
           "	idArea," & _
           "	nombreCargo," & _
           "	descripcionCargo, " &
           "codigo" & _
           ") " & _
"VALUES(" & _
"	@idEmpresa," & _
"	@idArea," & _
"	@nombreCargo," & _
"	@descripcionCargo, " &
"@codigo " & _
"); SELECT SCOPE_IDENTITY(); "
            Dim arg() As CmdParameter = New CmdParameter(4) {}
            arg(0) = New CmdParameter("@idEmpresa", cargo.TblCargo(0).idEmpresa)
            arg(1) = New CmdParameter("@idArea", cargo.TblCargo(0).idArea)
            arg(2) = New CmdParameter("@nombreCargo", cargo.TblCargo(0).nombreCargo)
            arg(3) = New CmdParameter("@descripcionCargo", cargo.TblCargo(0).descripcionCargo)
            ' An empty codigo is stored as database NULL rather than as an empty string, and
            ' ActualizarCargo applies the same rule.
            If cargo.TblCargo(0).codigo = "" Then
                arg(4) = New CmdParameter("@codigo", DBNull.Value)
            Else
                arg(4) = New CmdParameter("@codigo", cargo.TblCargo(0).codigo)
            End If
            ' The scalar is narrowed to Integer. Writing it back into idCargo means a second
            ' GuardarCargo call with the same dataset updates this row instead of inserting
            ' another one.
            Dim id As Integer = db.ExecuteScalar(sql, CommandType.Text, arg)
            cargo.TblCargo(0).idCargo = id
            Return id
        End Function

        Private Function ActualizarCargo(ByVal cargo As DsCargo, ByVal db As IDataBase) As Integer
            Dim sql As String = _
"UPDATE Cargo SET " & _
 "idEmpresa = @idEmpresa, " & _
 "idArea = @idArea, " & _
 "nombreCargo = @nombreCargo, " & _
 "descripcionCargo = @descripcionCargo, " & _
 "codigo = @codigo" &
" WHERE idCargo = @idCargo"
            ' Every column, including idEmpresa and idArea, is overwritten from the first row. The
            ' returned id is the one already in the row; the affected-row count is not checked, so
            ' an idCargo with no matching row still returns that id.
            Dim arg() As CmdParameter = New CmdParameter(5) {}
            arg(0) = New CmdParameter("@idCargo", cargo.TblCargo(0).idCargo)
            arg(1) = New CmdParameter("@idEmpresa", cargo.TblCargo(0).idEmpresa)
            arg(2) = New CmdParameter("@idArea", cargo.TblCargo(0).idArea)
            arg(3) = New CmdParameter("@nombreCargo", cargo.TblCargo(0).nombreCargo)
            arg(4) = New CmdParameter("@descripcionCargo", cargo.TblCargo(0).descripcionCargo)
            If cargo.TblCargo(0).codigo = "" Then
                arg(5) = New CmdParameter("@codigo", DBNull.Value)
            Else
                arg(5) = New CmdParameter("@codigo", cargo.TblCargo(0).codigo)
            End If
            db.ExecuteCommand(sql, CommandType.Text, arg)
            Return cargo.TblCargo(0).idCargo
        End Function

        Public Function ConsultarCargoPoridCargo(ByVal idCargo As Integer) As DsCargo Implements IDaoCargo.ConsultarCargoPoridCargo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The comma join acts as an inner join, so a cargo whose idArea has no
            ' AreaOrganizacional row yields an empty TblCargo. nombreArea is carried into the
            ' merged rows.
            Dim sql As String = "SELECT c.idCargo ,c.idArea, c.idEmpresa, c.nombreCargo, c.codigo, c.descripcionCargo" + _
            ", a.nombreArea FROM Cargo c, AreaOrganizacional a WHERE c.idCargo = @idCargo AND c.idArea = a.idArea"
            Dim ds As New DsCargo
            Dim result As New DataSet
            Dim arg() As CmdParameter = New CmdParameter(0) {}
            arg(0) = New CmdParameter("@idCargo", idCargo)
            db.ExecuteQuery(result, sql, CommandType.Text, arg)
            ' With no match, the returned DsCargo has an empty TblCargo rather than being Nothing.
            ds.TblCargo.Merge(result.Tables(0))
            Return ds
        End Function

        Public Function ConsultarCargoPoridArea(ByVal idArea As Integer) As DsCargo Implements IDaoCargo.ConsultarCargoPoridArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Plain SELECT * with no join, so these rows carry no nombreArea.
            Dim sql As String = "SELECT * FROM Cargo WHERE idArea = @idArea "
            Dim ds As New DsCargo
            Dim result As New DataSet
            Dim arg() As CmdParameter = New CmdParameter(0) {}
            arg(0) = New CmdParameter("@idArea", idArea)
            db.ExecuteQuery(result, sql, CommandType.Text, arg)
            ds.TblCargo.Merge(result.Tables(0))
            Return ds
        End Function

        Public Function ConsultarCargoPoridEmpresaAndidAreaAndnombreCargo( _
            ByVal idEmpresa As Integer, _
            ByVal idArea As Integer, _
            ByVal nombreCargo As String _
        ) As DsCargo Implements IDaoCargo.ConsultarCargoPoridEmpresaAndidAreaAndnombreCargo

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Exact equality on nombreCargo, unlike the LIKE search further down, and all three
            ' values must match.
            Dim sql As String = "SELECT * FROM Cargo WHERE idEmpresa = @idEmpresa " & _
                " AND idArea = @idArea " & _
                " AND nombreCargo = @nombreCargo "
            Dim ds As New DsCargo
            Dim result As New DataSet
            Dim arg() As CmdParameter = New CmdParameter(2) {}
            arg(0) = New CmdParameter("@idEmpresa", idEmpresa)
            arg(1) = New CmdParameter("@idArea", idArea)
            arg(2) = New CmdParameter("@nombreCargo", nombreCargo)
            db.ExecuteQuery(result, sql, CommandType.Text, arg)
            ds.TblCargo.Merge(result.Tables(0))
            Return ds
        End Function


        Public Function ConsultarCargoPoridEmpresa(ByVal idEmpresa As Integer) As DsCargo Implements IDaoCargo.ConsultarCargoPoridEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Empresa is joined as well, so a cargo appears only when both its area and company
            ' rows exist. codigo is not selected, so it stays unset in these rows.
            Dim sql As String = "SELECT e.nombreEmpresa,c.idCargo ,c.idArea, c.idEmpresa, c.nombreCargo, c.descripcionCargo" + _
            ", a.nombreArea FROM Cargo c, AreaOrganizacional a,Empresa e WHERE c.idEmpresa = @idEmpresa AND c.idArea = a.idArea AND e.idEmpresa = c.idEmpresa"
            Dim ds As New DsCargo
            Dim result As New DataSet
            Dim arg() As CmdParameter = New CmdParameter(0) {}
            arg(0) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(result, sql, CommandType.Text, arg)
            ds.TblCargo.Merge(result.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Runs on the caller's IDataBase and does not consult ContarCargoEnFuncionario; the
        ''' outcome of the delete is not checked.
        ''' </summary>
        Public Sub EliminarCargo(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoCargo.EliminarCargo
            Dim sql As String = "DELETE FROM Cargo WHERE idCargo = @idCargo"
            Dim arg() As CmdParameter = New CmdParameter(0) {}
            arg(0) = New CmdParameter("@idCargo", id)
            db.ExecuteCommand(sql, CommandType.Text, arg)
        End Sub

        Public Function ContarCargoEnFuncionario(ByVal id As Integer) As Integer Implements IDaoCargo.ContarCargoEnFuncionario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Counts Funcionario rows that reference this idCargo; 0 means no funcionario holds
            ' it.
            Dim sql As String = "SELECT COUNT(*) FROM Funcionario WHERE idCargo = @idCargo"
            Dim arg() As CmdParameter = New CmdParameter(0) {}
            arg(0) = New CmdParameter("@idCargo", id)
            Dim total As Integer = db.ExecuteScalar(sql, CommandType.Text, arg)
            Return total
        End Function

        Public Function ConsultarCargoPoridCargoAndidEmpresa( _
            ByVal idcargo As Integer, _
            ByVal idEmpresa As Integer _
        ) As DsCargo Implements IDaoCargo.ConsultarCargoPoridCargoAndidEmpresa

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Both filters must match, so an idCargo belonging to another company returns an empty
            ' DsCargo.
            Dim sql As String = "SELECT * FROM Cargo WHERE idEmpresa = @idEmpresa And idCargo = @idCargo "

            Dim ds As New DsCargo
            Dim result As New DataSet
            Dim arg() As CmdParameter = New CmdParameter(1) {}
            arg(0) = New CmdParameter("@idEmpresa", idEmpresa)
            arg(1) = New CmdParameter("@idCargo", idcargo)
            db.ExecuteQuery(result, sql, CommandType.Text, arg)
            ds.TblCargo.Merge(result.Tables(0))
            Return ds
        End Function

        Public Function ConsultarAreaOrganizacionalPornombreCargoAndPoridEmpresa( _
            ByVal nombre As String, _
            ByVal idEmpresa As Integer _
        ) As DsCargo Implements IDaoCargo.ConsultarAreaOrganizacionalPornombreCargoAndPoridEmpresa

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT c.idCargo ,c.idArea, c.idEmpresa, c.nombreCargo, c.descripcionCargo" + _
            ", a.nombreArea FROM Cargo c, AreaOrganizacional a WHERE c.nombreCargo like @nombreCargo and c.idEmpresa = @idEmpresa and c.idArea=a.idArea"

            Dim ds As New DsCargo
            Dim result As New DataSet
            Dim arg() As CmdParameter = New CmdParameter(1) {}
            ' The name is wrapped in % on both sides for a substring match, so 'Jefe' becomes
            ' '%Jefe%'. An empty nombre becomes '%%', which matches every cargo of the company
            ' that has a non-null name.
            arg(0) = New CmdParameter("@nombreCargo", "%" & nombre & "%")
            arg(1) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(result, sql, CommandType.Text, arg)
            ds.TblCargo.Merge(result.Tables(0))
            Return ds
        End Function

        Public Function ConsultarCargoPoridEmpresaAndCodigo( _
            ByVal idEmpresa As Integer, _
            ByVal codigo As String _
        ) As DsCargo Implements IDaoCargo.ConsultarCargoPoridEmpresaAndCodigo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Equality never matches NULL. Cargos saved with an empty codigo, stored as NULL by
            ' the insert and the update, are therefore not found here, even when codigo is ''.
            Dim sql As String = "SELECT * FROM Cargo WHERE idEmpresa = @idEmpresa " + _
                " AND codigo = @codigo "
            Dim ds As New DsCargo
            Dim result As New DataSet
            Dim arg() As CmdParameter = New CmdParameter(1) {}
            arg(0) = New CmdParameter("@idEmpresa", idEmpresa)
            arg(1) = New CmdParameter("@codigo", codigo)
            db.ExecuteQuery(result, sql, CommandType.Text, arg)
            ds.TblCargo.Merge(result.Tables(0))
            Return ds
        End Function

    End Class
End Namespace
