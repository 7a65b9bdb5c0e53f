' Declares data access for a company's products and services. It covers listing, lookups by id,
' description, name or code, saving, and deletion. It also offers an Integer count of event
' records using a product and a separate update that records the deleting user.
Imports Com.Alvozo.LogicaNegocio
Namespace RERO
Public Interface IDaoProductosYServicios
    Function ConsultarProductosYServiciosPorEmpresa(ByVal idEmpresa As Integer) As DsProductoYServicio

    Sub EliminarProductoYServicio(ByVal idProductoServicio As Integer, ByVal db As IDataBase)

    ''' <summary>
    ''' Returns an Integer count keyed by product id, the figure a caller can check before deletion.
    ''' </summary>
    Function ContarProductoEnRegistroDeEvento(ByVal idProductoServicio As Integer) As Integer

    Function ConsultarProductoYServicioPorIdentificador(ByVal idProductoServicio As Integer) As DsProductoYServicio

    Function BuscarProductoYServicioPorDescripcion(ByVal idEmpresa As Integer, _
                                                ByVal descripcionProducto As String) As DsProductoYServicio

    Function ConsultarProductoPorNombreAndidEmpresa(ByVal idEmpresa As Integer, _
                                                    ByVal nombreProducto As String) As DsProductoYServicio


    Function GuardarProductoOServicio(ByVal producto As DsProductoYServicio, ByVal db As IDataBase)

    Function ConsultarProductoPorCodigoAndIdEmpresa(ByVal idEmpresa As Integer, _
                                                    ByVal codigo As String) As DsProductoYServicio

    ''' <summary>
    ''' Takes the user id and no IDataBase, so it runs apart from the handle
    ''' EliminarProductoYServicio uses.
    ''' </summary>
    Sub ActualizarUsuarioParaEliminacionDeProducto(ByVal idProductoServicio As Integer, _
                                               ByVal idUsuario As Integer)

End Interface
End Namespace
