' Builds the state machine of each process from the ME_Proceso and ME_Estado tables, and reads and
' writes the per-instance state history in ME_InstanciaHistorico. ObtenerProcesos is the entry
' point for the model. For each process it calls ObtenerEstadoPorId on the initial state, which
' recursively pulls in child states through ObtenerEstadosHijos and following states through
' Siguiente, and registers each state with its Proceso. The history methods that take an IDataBase
' parameter run on the caller's instance. The other methods fetch one from LocalizadorAccesoDatos
' themselves. Name lookups (ObtenerProceso, ObtenerMenu) return 0 when nothing matches, and
' CorregirEstados and UltimoEstadoTerminado rely on ObtenerProceso to turn a process name into its
' id.
Imports System.Collections.Generic
Imports System.Data

Imports Com.Alvozo.AccesoDatos

Namespace MaquinaDeEstados.Dao

    Public Class DaoProceso

        ''' <summary>
        ''' Shared by all callers once created; the class keeps no other state, so every method
        ''' works only from its arguments and the database.
        ''' </summary>
        Private Shared _instance As DaoProceso

        ''' <summary>
        ''' Creates the instance on the first call and returns that same object on every later call.
        ''' </summary>
        Public Shared Function ObtenerInstancia() As DaoProceso

            If IsNothing(_instance) Then
                _instance = New DaoProceso()
            End If

            Return _instance

        End Function

        ''' <summary>
        ''' Returns one fully linked Proceso per ME_Proceso row, keyed by name. Two rows with the
        ''' same nombre make Dictionary.Add throw, so names must be unique.
        ''' </summary>
        Public Function ObtenerProcesos() As Dictionary(Of String, Proceso)

            Dim DataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strSQL As String = "SELECT * FROM ME_Proceso"
            Dim ds As New DataSet()
            DataBase.ExecuteQuery(ds, strSQL, CommandType.Text)

            Dim procesos As New Dictionary(Of String, Proceso)
            Dim p As Proceso

            For Each dr As DataRow In ds.Tables(0).Rows

                p = New Proceso()

                p.Nombre = dr("nombre")
                p.IdProceso = dr("idProceso")

                Try
                    ' The initial state has no parent, so Nothing is passed as estadoPadre. Its
                    ' whole subtree and the chain of following states are loaded here before the
                    ' process is added to the dictionary.
                    p.EstadoInicial = ObtenerEstadoPorId(dr("idEstadoInicial"), p, Nothing)
                Catch ex As Exception
                    Throw ex
                End Try

                procesos.Add(p.Nombre, p)

            Next

            Return procesos

        End Function

        ''' <summary>
        ''' Loads one state, then its children, then its following state, recursing until a state
        ''' has no idEstadoSiguiente. The id must match an ME_Estado row whose idDescripcionDestino
        ''' joins to a DescripcionModificada row; otherwise Rows(0) throws.
        ''' </summary>
        Private Function ObtenerEstadoPorId(ByVal idEstado As Integer, ByVal p As Proceso, ByVal estadoPadre As Estado) As Estado

            Dim DataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strSQL As String = "SELECT e.*,dm.texto FROM ME_Estado e,DescripcionModificada dm WHERE e.idEstado = @idEstado AND dm.idDescripcion = e.idDescripcionDestino"

            Dim valores(0) As CmdParameter
            valores(0) = New CmdParameter("@idEstado", idEstado)

            Dim ds As New DataSet()
            DataBase.ExecuteQuery(ds, strSQL, CommandType.Text, valores)

            Dim e As New Estado()

            e.Nombre = ds.Tables(0).Rows(0)("nombre")
            e.IdEstado = ds.Tables(0).Rows(0)("idEstado")
            e.IdSiguientePendiente = ds.Tables(0).Rows(0)("idSiguientePendiente")
            e.Opcional = ds.Tables(0).Rows(0)("opcional")
            e.Imagen = ds.Tables(0).Rows(0)("imagen")
            e.Destino = ds.Tables(0).Rows(0)("destino")
            e.NombreDestino = ds.Tables(0).Rows(0)("texto")
            e.OpcionalPeroSiIngresaObliatorio = ds.Tables(0).Rows(0)("opcionalPeroSiIngresaObliatorio")
            ' The parent is passed down unchanged through the Siguiente chain, so every state
            ' reached through Siguiente shares the parent of the first state in that chain.
            e.Padre = estadoPadre
            e.ProcesoAsociado = p
            e.CrearJerarquia(ds.Tables(0).Rows(0)("cadenaJerarquia"))
            ' The state is registered with the process before its children and successor are
            ' loaded. As a result, the Proceso collects states in the order the recursion visits
            ' them: parent first, then subtree, then successor.
            p.AgregarEstado(e)

            Try
                e.Hijos = ObtenerEstadosHijos(e, p)
            Catch ex As Exception
                Throw ex
            End Try

            ' A NULL idEstadoSiguiente marks the end of the chain. Without this check, converting
            ' DBNull to Integer would throw.
            If Not ds.Tables(0).Rows(0).IsNull("idEstadoSiguiente") Then
                Try
                    e.Siguiente = ObtenerEstadoPorId(ds.Tables(0).Rows(0)("idEstadoSiguiente"), p, estadoPadre)
                Catch ex As Exception
                    Throw ex
                End Try
            End If

            Return e

        End Function

        ''' <summary>
        ''' Returns every state whose idEstadoPadre is the given parent's id, each with its own
        ''' subtree loaded recursively. A parent with no children yields an empty list, which ends
        ''' the recursion on that branch.
        ''' </summary>
        Private Function ObtenerEstadosHijos(ByVal estadoPadre As Estado, ByVal p As Proceso) As List(Of Estado)

            Dim DataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strSQL As String = "SELECT e.*,dm.texto FROM ME_Estado e,DescripcionModificada dm WHERE e.idEstadoPadre = @idEstadoPadre AND dm.idDescripcion = e.idDescripcionDestino"

            Dim valores(0) As CmdParameter
            valores(0) = New CmdParameter("@idEstadoPadre", estadoPadre.IdEstado)

            Dim ds As New DataSet()
            DataBase.ExecuteQuery(ds, strSQL, CommandType.Text, valores)

            Dim eHijo As Estado

            Dim eHijos As New List(Of Estado)

            For Each dr As DataRow In ds.Tables(0).Rows

                eHijo = New Estado()

                eHijo.IdEstado = dr("idEstado")
                eHijo.Nombre = dr("nombre")
                eHijo.Opcional = dr("opcional")
                eHijo.OpcionalPeroSiIngresaObliatorio = dr("opcionalPeroSiIngresaObliatorio")
                eHijo.Imagen = dr("imagen")
                eHijo.Destino = dr("destino")
                eHijo.NombreDestino = dr("texto")
                eHijo.Padre = estadoPadre
                eHijo.ProcesoAsociado = p
                eHijo.IdSiguientePendiente = dr("idSiguientePendiente")
                eHijo.CrearJerarquia(dr("cadenaJerarquia"))
                p.AgregarEstado(eHijo)

                Try
                    ' Depth-first: a child's whole subtree is built before moving on to the next
                    ' child row.
                    eHijo.Hijos = ObtenerEstadosHijos(eHijo, p)
                Catch ex As Exception
                    Throw ex
                End Try

                If Not dr.IsNull("idEstadoSiguiente") Then
                    Try
                        ' The successor is built by a separate ObtenerEstadoPorId query as a new
                        ' Estado object and given the same parent as this child. It is not taken
                        ' from eHijos.
                        eHijo.Siguiente = ObtenerEstadoPorId(dr("idEstadoSiguiente"), p, estadoPadre)
                    Catch ex As Exception
                        Throw ex
                    End Try
                End If

                eHijos.Add(eHijo)

            Next

            Return eHijos

        End Function

        ''' <summary>
        ''' Returns the idInstanciaHistorico of the first history row for this instance and state,
        ''' or 0 if none exists. Callers can pass the result to ActualizarHistoricoProceso.
        ''' </summary>
        Public Function ObtenerIdHistoricoInstancia(ByVal idInstancia As Integer, ByVal idEstado As Integer, ByVal db As IDataBase) As Integer
            Dim strSQL As String = "SELECT * FROM ME_InstanciaHistorico WHERE idInstancia = @idInstancia AND idEstadoActual = @idEstado"

            Dim valores(1) As CmdParameter
            valores(0) = New CmdParameter("@idInstancia", idInstancia)
            valores(1) = New CmdParameter("@idEstado", idEstado)

            Dim ds As New DataSet()
            db.ExecuteQuery(ds, strSQL, CommandType.Text, valores)

            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0)("idInstanciaHistorico")
            Else
                Return 0
            End If
        End Function

        ''' <summary>
        ''' Uses the same lookup as ObtenerIdHistoricoInstancia but returns the stored codigoEstado
        ''' instead. 0 means no row, and it cannot be told apart from a stored code of 0.
        ''' </summary>
        Public Function ObtenerEstadoHistoricoInstancia(ByVal idInstancia As Integer, ByVal idEstado As Integer, ByVal db As IDataBase) As Integer
            Dim strSQL As String = "SELECT * FROM ME_InstanciaHistorico WHERE idInstancia = @idInstancia AND idEstadoActual = @idEstado"

            Dim valores(1) As CmdParameter
            valores(0) = New CmdParameter("@idInstancia", idInstancia)
            valores(1) = New CmdParameter("@idEstado", idEstado)

            Dim ds As New DataSet()
            db.ExecuteQuery(ds, strSQL, CommandType.Text, valores)

            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0)("codigoEstado")
            Else
                Return 0
            End If
        End Function

        ''' <summary>
        ''' Returns the joined rows sorted by cadenaJerarquia, so states come back in
        ''' hierarchy-string order rather than insertion order. An instance with no history gives an
        ''' empty table.
        ''' </summary>
        Public Function ObtenerEstadoHistoricos(ByVal idInstancia As Integer, ByVal idProceso As Integer, ByVal db As IDataBase) As DataTable
            Dim strSQL As String = "SELECT e.*,ih.codigoEstado FROM ME_InstanciaHistorico ih,ME_Estado e WHERE ih.idInstancia = @idInstancia AND ih.idProceso = @idProceso AND e.idEstado = ih.idEstadoActual ORDER BY e.cadenaJerarquia"

            Dim valores(1) As CmdParameter
            valores(0) = New CmdParameter("@idInstancia", idInstancia)
            valores(1) = New CmdParameter("@idProceso", idProceso)

            Dim ds As New DataSet()
            db.ExecuteQuery(ds, strSQL, CommandType.Text, valores)

            Return ds.Tables(0)
        End Function

        Public Sub InsertarHistoricoProceso(ByVal idInstancia As Integer, ByVal idProceso As Integer, ByVal idEstadoActual As Integer, ByVal codigoEstado As EstadoPosible, ByVal db As IDataBase)
            Dim strSQL As String = "INSERT INTO ME_InstanciaHistorico (idInstancia,idProceso,idEstadoActual, codigoEstado) VALUES (@idInstancia, @idProceso, @idEstadoActual, @codigoEstado) "
            Dim valores(3) As CmdParameter
            valores(0) = New CmdParameter("@idInstancia", idInstancia)
            valores(1) = New CmdParameter("@idProceso", idProceso)
            valores(2) = New CmdParameter("@idEstadoActual", idEstadoActual)
            ' The enum is stored as the value of its GetHashCode. The update and filter methods
            ' below use the same conversion, so written and compared codes stay consistent.
            valores(3) = New CmdParameter("@codigoEstado", codigoEstado.GetHashCode())
            db.ExecuteCommand(strSQL, CommandType.Text, valores)

        End Sub

        ''' <summary>
        ''' Changes only the code of one existing row. An id of 0 from ObtenerIdHistoricoInstancia
        ''' matches no row, so the update then has no effect.
        ''' </summary>
        Public Sub ActualizarHistoricoProceso(ByVal idHistoricoInstancia As Integer, ByVal codigoEstado As EstadoPosible, ByVal db As IDataBase)
            Dim strSQL As String = "UPDATE ME_InstanciaHistorico SET codigoEstado = @codigoEstado WHERE idInstanciaHistorico = @idInstanciaHistorico "
            Dim valores(1) As CmdParameter
            valores(0) = New CmdParameter("@idInstanciaHistorico", idHistoricoInstancia)
            valores(1) = New CmdParameter("@codigoEstado", codigoEstado.GetHashCode())
            db.ExecuteCommand(strSQL, CommandType.Text, valores)
        End Sub

        ''' <summary>
        ''' Sets every Terminado history row of this instance and process back to Pendiente when its
        ''' state id is numerically greater than idMenu. For example, with idMenu 12 and finished
        ''' rows for states 12, 13 and 15, rows 13 and 15 become Pendiente and row 12 is left alone.
        ''' </summary>
        Public Sub CorregirEstados(ByVal idEstudio As Integer, ByVal Proceso As String, ByVal idMenu As Integer, ByVal Pendiente As EstadoPosible, ByVal Terminado As EstadoPosible)

            Dim DataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The process is resolved by name. An unknown name gives 0, and the update then
            ' matches no rows unless some history row has idProceso 0.
            Dim idProc As Integer = ObtenerProceso(Proceso)

            Dim strSQL As String = "UPDATE ME_InstanciaHistorico SET codigoEstado = @Pendiente WHERE idInstancia = @idEstudio AND idEstadoActual > @idMenu AND codigoEstado = @Terminado AND idProceso = @idProceso"

            Dim valores(4) As CmdParameter
            valores(0) = New CmdParameter("@idEstudio", idEstudio)
            valores(1) = New CmdParameter("@idMenu", idMenu)
            valores(2) = New CmdParameter("@Pendiente", Pendiente.GetHashCode)
            valores(3) = New CmdParameter("@Terminado", Terminado.GetHashCode())
            valores(4) = New CmdParameter("@idProceso", idProc)

            DataBase.ExecuteNonQuery(strSQL, CommandType.Text, valores)
        End Sub

        ''' <summary>
        ''' Looks up a state id by its name. If several states share the name, the first row the
        ''' database returns is used; if none matches, the result is 0.
        ''' </summary>
        Public Function ObtenerMenu(ByVal nombre As String) As Integer

            Dim DataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strSQL As String = "SELECT idEstado FROM ME_Estado WHERE nombre = @nombre "

            Dim valores(0) As CmdParameter
            valores(0) = New CmdParameter("@nombre", nombre)

            Dim ds As New DataSet()
            DataBase.ExecuteQuery(ds, strSQL, CommandType.Text, valores)

            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0)("idEstado")
            Else
                Return 0
            End If

        End Function

        ''' <summary>
        ''' Returns the cadenaJerarquia string for a state. UltimoEstadoTerminado uses it to compare
        ''' a menu's position with the finished states.
        ''' </summary>
        Private Function ObtenerJerarquia(ByVal idEstado As Integer) As String

            Dim DataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strSQL As String = "SELECT cadenaJerarquia FROM ME_Estado WHERE idEstado = @idEstado "

            Dim valores(0) As CmdParameter
            valores(0) = New CmdParameter("@idEstado", idEstado)

            Dim ds As New DataSet()
            DataBase.ExecuteQuery(ds, strSQL, CommandType.Text, valores)

            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0)("cadenaJerarquia")
            Else
                Return 0
            End If

        End Function

        ''' <summary>
        ''' Finds the finished state that sorts highest by hierarchy string, with ties broken by the
        ''' larger state id. If the current menu's hierarchy sorts after it, the menu id is returned
        ''' instead; if the instance has no finished states, the result is 0.
        ''' </summary>
        Public Function UltimoEstadoTerminado(ByVal idEstudio As Integer, ByVal Proceso As String, ByVal Terminado As EstadoPosible, ByVal MenuActual As Integer) As Integer

            Dim DataBase As IDataBase
            Dim ds As DataSet
            Dim idProc As Integer = ObtenerProceso(Proceso)

            DataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strSQL As String = "SELECT ME_InstanciaHistorico.idEstadoActual, ME_Estado.cadenaJerarquia " & _
                                    " FROM ME_Estado INNER JOIN ME_InstanciaHistorico ON ME_InstanciaHistorico.idEstadoActual = ME_Estado.idEstado" & _
                                    " WHERE ME_InstanciaHistorico.idInstancia = @idEstudio AND ME_InstanciaHistorico.idProceso = @idProceso" & _
                                    " AND ME_InstanciaHistorico.codigoEstado = @Terminado" & _
                                    " ORDER BY ME_Estado.cadenaJerarquia DESC, ME_Estado.idEstado DESC "

            Dim valores(2) As CmdParameter
            valores(0) = New CmdParameter("@Terminado", Terminado.GetHashCode)
            valores(1) = New CmdParameter("@idEstudio", idEstudio)
            valores(2) = New CmdParameter("@idProceso", idProc)

            ds = New DataSet()
            DataBase.ExecuteQuery(ds, strSQL, CommandType.Text, valores)

            If ds.Tables(0).Rows.Count > 0 Then
                Dim Jerarquia As String = ObtenerJerarquia(MenuActual)

                ' The comparison is between strings, not numbers. For example, if the top finished
                ' row has "1.3" and the menu has "1.4", the menu is further along and MenuActual
                ' is returned. If the menu has "1.2", the finished state's id is returned.
                If Jerarquia > ds.Tables(0).Rows(0)("cadenaJerarquia") Then
                    Return MenuActual
                Else
                    Return ds.Tables(0).Rows(0)("idEstadoActual")
                End If
            Else
                Return 0
            End If
        End Function

        ''' <summary>
        ''' Resolves a process name to its id and returns 0 when the name is not in ME_Proceso.
        ''' CorregirEstados and UltimoEstadoTerminado depend on this result.
        ''' </summary>
        Public Function ObtenerProceso(ByVal nombre As String) As Integer

            Dim DataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim strSQL As String = "SELECT idProceso FROM ME_Proceso WHERE nombre = @nombre "

            Dim valores(0) As CmdParameter
            valores(0) = New CmdParameter("@nombre", nombre)

            Dim ds As New DataSet()
            DataBase.ExecuteQuery(ds, strSQL, CommandType.Text, valores)

            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0)("idProceso")
            Else
                Return 0
            End If

        End Function

    End Class

End Namespace
