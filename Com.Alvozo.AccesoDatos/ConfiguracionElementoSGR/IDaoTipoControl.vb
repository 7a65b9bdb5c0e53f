' Defines listing of the control types, which takes no parameters.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoTipoControl
        Function ConsultarTipoControl() As DsTipoControl
    End Interface

End Namespace
