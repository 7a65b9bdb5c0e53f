' Declares data access for sector economico. Reads return DsSectorEconomico, or the bare table
' when looking up by name, and all three writes take an IDataBase.
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionEmpresa
Public Interface IDaoSectorEconomico
    Function CargarSectorEconomico(ByVal idSectorE As Integer) As DsSectorEconomico
    Function ConsultarSectorEconomico() As DsSectorEconomico
    ''' <summary>
    ''' Returns only the TblSectorEconomicoDataTable, not the whole dataset.
    ''' </summary>
    Function ObtenerSectorEPorNombre(ByVal nombre As String) As DsSectorEconomico.TblSectorEconomicoDataTable
    ''' <summary>
    ''' Has no As clause, so it returns Object, as Insertar and Actualizar declare explicitly.
    ''' </summary>
    Function GuardarSectorEconomico(ByVal sectorE As DsSectorEconomico, ByVal db As IDataBase)
    Function InsertarSectorEconomico(ByVal sectorE As LogicaNegocio.DsSectorEconomico, ByVal db As AccesoDatos.IDataBase) As Object

    Function ActualizarSectorEconomico(ByVal sectorE As LogicaNegocio.DsSectorEconomico, ByVal db As AccesoDatos.IDataBase) As Object

End Interface
End Namespace
