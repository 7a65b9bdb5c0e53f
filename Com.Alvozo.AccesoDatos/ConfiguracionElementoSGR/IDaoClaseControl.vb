' Defines lookup and update of a company's control classes by company, class id, or decimal value
' within a company.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoClaseControl
        'Consulta las clases de control de una empresa.
        Function ConsultarClaseControl(ByVal idEmpresa As Integer) As DsClaseControl

        Function ConsultarClaseControlPoridClase(ByVal idClase As Integer) As DsClaseControl

        Function ConsultarClaseControlPorvalorClaseControlAndidEmpresa(ByVal idEmpresa As Integer, ByVal valor As Decimal) As DsClaseControl

        ''' <summary>
        ''' Declared without an As clause, so it returns Object; it updates from a single typed row
        ''' rather than a whole dataset.
        ''' </summary>
        Function ActualizarClaseControl(ByVal fila As DsClaseControl.TblClaseControlRow, ByVal db As IDataBase)

    End Interface

End Namespace
