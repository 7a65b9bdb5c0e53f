Namespace MaquinaDeEstados
    ''' <summary>
    ''' Estado treats Indefinido like Terminado when deciding whether to reopen a parent.
    ''' </summary>
    Public Enum EstadoPosible
        Indefinido = 0
        Pendiente = 1
        EnEstudio = 2
        Terminado = 3
    End Enum
End Namespace
