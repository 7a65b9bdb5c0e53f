' Defines listing, description lookup and row update for a company's treatment-effectiveness
' levels.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoEfectividadTratamiento

        Function ConsultarEfectividadPorIdEmpresa(ByVal idEmpresa As Integer) As DsEfectividadTratamiento

        Function ConsultarEfectividadPorIdEmpresaAndDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsEfectividadTratamiento

        ''' <summary>
        ''' Declared without an As clause, so it returns Object.
        ''' </summary>
        Function ActualizarEfectividadAccionTratamiento(ByVal fila As DsEfectividadTratamiento.TblEfectividadTratamientoRow, ByVal db As IDataBase)

    End Interface

End Namespace
