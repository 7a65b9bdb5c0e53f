' Defines queries over control cost factors and their value ranges per company, plus saving a
' range set.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoCostoControl

        ''' <summary>
        ''' Takes no parameters, so it is not filtered by company.
        ''' </summary>
        Function ConsultarCostoControles() As DsCostoControl

        Function ConsultarDatosCostoControl(ByVal idFactorCostoControl As Integer) As DsCostoControl

        ''' <summary>
        ''' Looks up a company's cost range by its initial and final decimal bounds.
        ''' </summary>
        Function ConsultarRangoCostoControlPoridEmpresaAndValorInicialAndValorFinal(ByVal idEmpresa As Integer _
                                                                                                        , ByVal valorInicial As Decimal _
                                                                                                        , ByVal valorFinal As Decimal) As DsCostoControl

        Function ConsultarRangoCostoControlPoridEmpresa(ByVal idEmpresa As Integer) As DsCostoControl

        ''' <summary>
        ''' Declared without an As clause, so it returns Object.
        ''' </summary>
        Function GuardarRangoCostoControl(ByVal costo As DsCostoControl, ByVal db As IDataBase)

        Function ConsultarValorCosto(ByVal idCosto As Integer) As DsCostoControl
    End Interface

End Namespace
