Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    ''' <summary>
    ''' Risk categories, each tied to a risk model and a company. Save and delete take the caller's
    ''' IDataBase.
    ''' </summary>
    Public Interface IDaoCategoriaRiesgo
        'Guarda una Categoria de Riesgo
        Function GuardarCategoriaRiesgo(ByVal categoriaRiesgo As DsCategoriaRiesgo, ByVal db As IDataBase) As Integer
        'Consulta categoria Riesgo por identificador categoriaRiesgo
        Function ConsultarCategoriaRiesgoPoridCategoriaRiesgo(ByVal idCategoriaRiesgo As Integer) As DsCategoriaRiesgo
        'Consulta por modelo riesgo y empresa
        Function ConsultarCategoriaRiesgoPoridModRiesgoAndPoridEmpresa(ByVal idModRiesgo As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo
        'Consulta una categoria por el modelo de riesgo y la descripcion de la categoria
        Function ConsultarCategoriaRiesgoPoridModRiesgoAnddescripcionCategoriaAndidEmpresa(ByVal idModRiesgo As Integer, ByVal descripcionCategoria As String, ByVal idEmpresa As Integer) As DsCategoriaRiesgo
        Function ConsultarCategoriaRiesgoPoridEmpresa(ByVal idEmpresa As Integer) As DsCategoriaRiesgo
        Sub EliminarCategoriaRiesgo(ByVal id As Integer, ByVal db As IDataBase)

        Function ConsultarCategoriaPoridEmpresaAnddescripcionCategoria(ByVal idEmpresa As Integer, ByVal descripcionCategoria As String) As DsCategoriaRiesgo

        ''' <summary>
        ''' No return type is declared, so the result comes back as Object and callers must cast it.
        ''' </summary>
        Function ConsultarCategoriaRiesgoPoridCategoriaRiesgoAndPoridEmpresa(ByVal idCategoriaRiesgo As Integer, ByVal idEmpresa As Integer)
        'Cuenta el número de estudios donde este elemento ha sido asociado
        Function ContarCategoriaRiesgoEnEstudioCategoria(ByVal id As Integer) As Integer
        Function ContarCategoriaRiesgoEnRiesgoAmenaza(ByVal id As Integer) As Integer

        ''' <summary>
        ''' Returns DsModRiesgo rather than DsCategoriaRiesgo, although it sits on the category
        ''' contract.
        ''' </summary>
        Function ConsultarModRiesgos(ByVal idEmpresa As Integer) As DsModRiesgo
        Function ConsultarCategoriaPoridEmpresaAndCodigo(ByVal idEmpresa As Integer, ByVal codigo As String) As DsCategoriaRiesgo

        Sub ActualizarUsuarioParaEliminacionDeCategoria(ByVal id As Integer, ByVal idUsuario As Integer)

        ''' <summary>
        ''' Unlike save and delete, it takes no IDataBase.
        ''' </summary>
        Sub ActualizarSaldoProvisionDeCategoria(ByVal idCategoriaRiesgo As Integer, ByVal saldoProvision As Decimal)

    End Interface

End Namespace
