' Defines listing, row update and description lookup for a company's probability levels.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoProbabilidad
        'Consulta la probabilidad de una empresa.
        Function ConsultarProbabilidad(ByVal idEmpresa As Integer) As DsProbabilidad
        ''' <summary>
        ''' Declared without an As clause, so it returns Object.
        ''' </summary>
        Function ActualizarProbabilidad(ByVal fila As DsProbabilidad.tblProbabilidadRow, ByVal db As IDataBase)
        Function ConsultarProbabilidadPordescripcionProbabilidadAndidEmpresa(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsProbabilidad

    End Interface

End Namespace
