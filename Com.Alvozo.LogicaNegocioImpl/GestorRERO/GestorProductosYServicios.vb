' Provides queries, a guarded delete and a guarded save for the products and services of a
' company. Each method fetches an IDaoProductosYServicios from LocalizadorAccesoDatos on every
' call. A violated rule is raised as an ExceptionLogicaNegocio that holds one ErrorLogicaNegocio
' formatted from a resource template. The delete and the save each run in a transaction on an
' IDataBase from the same locator: it commits on success, rolls back and rethrows on any
' exception, and closes afterwards. The save returns the id that the data-access layer produces.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO

Namespace GestorRERO
    Public Class GestorProductosYServicios
        ''' <summary>
        ''' Holds the single lazily built instance; the private constructor keeps getInstance as the
        ''' only entry point.
        ''' </summary>
        Private Shared instance As GestorProductosYServicios = Nothing

        Private Sub New()
        End Sub
        ''' <summary>
        ''' Builds the instance on the first call and hands back that same object on every later
        ''' call.
        ''' </summary>
        Public Shared Function getInstance() As GestorProductosYServicios

            If IsNothing(instance) Then
                instance = New GestorProductosYServicios()
            End If

            Return instance

        End Function

        Public Function ConsultarProductosYServiciosPorEmpresa(ByVal idEmpresa As Integer) As DsProductoYServicio
            Dim DaoProductosYServiciosObject As IDaoProductosYServicios = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProductosYServicios)
            Return DaoProductosYServiciosObject.ConsultarProductosYServiciosPorEmpresa(idEmpresa)
        End Function

        ''' <summary>
        ''' Refuses to delete a product that event records still count; otherwise it updates the
        ''' user and deletes within a transaction.
        ''' </summary>
        Public Sub EliminarProductoYServicio(ByVal idProductoServicio As Integer, ByVal idUsuario As Integer)

            Dim ExceptionLogicaNegocio As ExceptionLogicaNegocio
            Dim ErrorLogicaNegocio As ErrorLogicaNegocio

            Dim DaoProductosYServiciosObject As IDaoProductosYServicios = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProductosYServicios)
            ' A count above zero throws before any connection is opened; only a count of 0 reaches
            ' the delete.
            Dim intNumeroRegistros As Integer = DaoProductosYServiciosObject.ContarProductoEnRegistroDeEvento(idProductoServicio)
            If intNumeroRegistros > 0 Then
                ExceptionLogicaNegocio = New ExceptionLogicaNegocio
                ErrorLogicaNegocio = New ErrorLogicaNegocio
                ' The product id fills the resource template, so the message names the product
                ' that blocked the delete.
                ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.EventoTieneProducto, idProductoServicio)
                ExceptionLogicaNegocio.agregarError(ErrorLogicaNegocio)
                Throw ExceptionLogicaNegocio
            End If

            Dim dtb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                dtb.BeginTran()
                ' Runs before the delete, while the product row still exists. Unlike the delete,
                ' it receives only the two ids and not dtb.
                DaoProductosYServiciosObject.ActualizarUsuarioParaEliminacionDeProducto(idProductoServicio, idUsuario)
                DaoProductosYServiciosObject.EliminarProductoYServicio(idProductoServicio, dtb)
                dtb.CommitTran()
            Catch ex As Exception
                dtb.RollbackTran()
                Throw ex
            Finally
                ' Closes the connection after commit or rollback, even when the exception is
                ' rethrown.
                dtb.Close()
            End Try

        End Sub

        ''' <summary>
        ''' Looks up by product id alone, with no company filter.
        ''' </summary>
        Public Function BuscarProductoYServicioPorIdentificador(ByVal idProductoServicio As Integer) As DsProductoYServicio
            Dim DaoProductosYServiciosObject As IDaoProductosYServicios = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProductosYServicios)
            Return DaoProductosYServiciosObject.ConsultarProductoYServicioPorIdentificador(idProductoServicio)
        End Function

        Public Function BuscarProductoYServicioPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcionProducto As String) As DsProductoYServicio
            Dim DaoProductosYServiciosObject As IDaoProductosYServicios = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProductosYServicios)
            Return DaoProductosYServiciosObject.BuscarProductoYServicioPorDescripcion(idEmpresa, descripcionProducto)

        End Function


        ''' <summary>
        ''' Has no As clause, so its declared return type is Object; it returns the Integer from the
        ''' DAO save. Name and code checks read only row 0 of TblProductoYServicio, which must
        ''' exist.
        ''' </summary>
        Public Function GuardarProductoOServicio(ByVal producto As DsProductoYServicio)
            Dim DaoProductosYServiciosObject As IDaoProductosYServicios = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProductosYServicios)
            Dim dsProducto As DsProductoYServicio = DaoProductosYServiciosObject.ConsultarProductoPorNombreAndidEmpresa(producto.TblProductoYServicio(0).idEmpresa, producto.TblProductoYServicio(0).nombreProducto)
            If dsProducto.TblProductoYServicio.Count > 0 Then
                ' A match under the same id is the product being edited and passes. For example,
                ' editing id 4 named X passes when X belongs to id 4 and throws when X belongs to
                ' id 9.
                If dsProducto.TblProductoYServicio(0).idProductoServicio <> producto.TblProductoYServicio(0).idProductoServicio Then
                    Dim ExceptionLogicaNegocio As New ExceptionLogicaNegocio
                    Dim ErrorLogicaNegocio As New ErrorLogicaNegocio
                    ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorProductoRepetido, producto.TblProductoYServicio(0).nombreProducto)
                    ExceptionLogicaNegocio.agregarError(ErrorLogicaNegocio)
                    Throw ExceptionLogicaNegocio
                End If
            End If
            ' The code check runs only when a code is given; a Nothing code also compares equal to
            ' "" in VB, so it skips as well.
            If producto.TblProductoYServicio(0).codigo <> "" Then
                ' Unlike the name lookup, this one receives the company id and the code as
                ' separate values.
                dsProducto = DaoProductosYServiciosObject.ConsultarProductoPorCodigoAndIdEmpresa(producto.TblProductoYServicio(0).idEmpresa, producto.TblProductoYServicio(0).codigo)
                If dsProducto.TblProductoYServicio.Count > 0 Then
                    If dsProducto.TblProductoYServicio(0).idProductoServicio <> producto.TblProductoYServicio(0).idProductoServicio Then
                        Dim ExceptionLogicaNegocio As New ExceptionLogicaNegocio
                        Dim ErrorLogicaNegocio As New ErrorLogicaNegocio
                        ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCodigoProductoRepetido, producto.TblProductoYServicio(0).codigo)
                        ExceptionLogicaNegocio.agregarError(ErrorLogicaNegocio)
                        Throw ExceptionLogicaNegocio
                    End If
                End If
            End If
            Dim dtb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Keeps 0 only when the save throws, and in that case the rethrow means this value is
            ' never returned.
            Dim idProductoServicio As Integer = 0
            Try
                dtb.BeginTran()
                idProductoServicio = DaoProductosYServiciosObject.GuardarProductoOServicio(producto, dtb)
                dtb.CommitTran()
            Catch ex As Exception
                dtb.RollbackTran()
                Throw ex
            Finally
                dtb.Close()
            End Try
            ' Returns the id from the DAO save after the connection has been closed.
            Return idProductoServicio
        End Function
    End Class


End Namespace
