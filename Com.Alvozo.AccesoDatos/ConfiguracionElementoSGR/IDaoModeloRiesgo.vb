' Defines the data-access operations for risk models: counting their categories, deleting, looking
' up by id, name or code, saving, and listing models and the categories tied to one model.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoModeloRiesgo

        ''' <summary>
        ''' Returns the Integer count of categories for a model, a check a caller can run before
        ''' EliminarModeloRiesgo.
        ''' </summary>
        Function ContarModeloRiesgoEnCategoriaRiesgo(ByVal idModeloRiesgo As Integer) As Integer
        Sub EliminarModeloRiesgo(idModeloRiesgo As Integer, ByVal db As IDataBase)
        Function ConsultarModeloRiesgoPorIdModelo(ByVal IdModeloRiesgo As Integer) As DsModRiesgo
        Function ConsultarModeloRiesgoPorNombreModalidadAndIdEmpresa(ByVal nombreModalidad As String, ByVal idEmpresa As Integer) As DsModRiesgo

        ''' <summary>
        ''' Looks up by company and code and returns a DsModRiesgo.
        ''' </summary>
        Function ConsultarCategoriaPoridEmpresaAndCodigo(ByVal idEmpresa As Integer, ByVal codigo As String) As DsModRiesgo

        Function GuardarModeloRiesgo(ByVal modeloRiesgo As DsModRiesgo, ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' Returns DsCategoriaRiesgo, reading through the caller's IDataBase.
        ''' </summary>
        Function ConsultarCategoriasAsociadasAModeloDeRiesgo(ByVal idModRiesgo As Integer, ByVal idEmpresa As Integer, ByVal db As IDataBase) As DsCategoriaRiesgo

        ''' <summary>
        ''' Takes no parameters and returns DsModelo, not DsModRiesgo.
        ''' </summary>
        Function ConsultarModelos() As DsModelo

    End Interface

End Namespace
