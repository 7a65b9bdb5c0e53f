Namespace ConfiguracionElementoSGR
    ''' <summary>
    ''' Contiene el metodo para consultar el semaforo
    ''' </summary>
    Public Interface IDaoSemaforo
        ''' <summary>
        ''' Omitted axes default to 0. Returns an untyped DataSet.
        ''' </summary>
        Function ConsultarSemaforo(ByVal idMetodo As Integer, Optional ByVal ejeX As Integer = 0 _
                                   , Optional ByVal ejeY As Integer = 0) As DataSet

    End Interface
End Namespace
