Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Risk subcategories within a category. Only the writes (EliminarSubcategoriaPoridSubcategoria,
''' GuardarSubcategoria, ActualizarIdUsuarioPorIdSubcategoria) take the caller's IDataBase, so only
''' they can run inside one transaction.
''' </summary>
Public Interface IDaoSubcategoriaRiesgo

    ''' <summary>
    ''' Consulta todas las subcategorías asociados a una categoría
    ''' </summary>
    ''' <param name="idCategoria">Identificaddor de la categoría</param>
    ''' <returns>DsSubcategoria</returns>
    Function ConsultarSubcategoriasPorIdCategoria(ByVal idCategoria As Int32) As DsSubcategoria

    ''' <summary>
    ''' Consulta el número de veces que se encuentra una subcategoría en la Subcategoria de evento causado por la subcategoria del riesgo
    ''' </summary>
    ''' <param name="id">Identificador de la subcategoría</param>
    ''' <returns> una cantidad entera con el Subcategoria de evento causado por la subcategoria del riesgo </returns>
    Function ContarSubcategoriaEnEventoSubcategoria(ByVal id As Int32) As Int32

    ''' <summary>
    ''' Elimina la subcategoría en la tabla  IDENT_SUBCATEGORIA_RIESGO por identificador
    ''' </summary>
    ''' <param name="id">Identificador de la subcategoría</param>
    Sub EliminarSubcategoriaPoridSubcategoria(ByVal id As Int32, ByVal db As IDataBase)

    ''' <summary>
    ''' consulta una subcategoría por su identificador
    ''' </summary>
    ''' <param name="idSubcategoria">Identificador de la subcategoría</param>
    ''' <returns>DsSubcategoria</returns>
    Function ConsultarSubcategoriaPorIdSubcategoria(ByVal idSubcategoria As Int32) As DsSubcategoria

    ''' <summary>
    ''' Consulta una subcategoria por descripción y el identificador de la categoría a la cual pertenece
    ''' </summary>
    ''' <param name="descripcionSubcategoria">Nombre de la subcategoría </param>
    ''' <param name="idCategoria">Identificador de la categoría padre</param>
    ''' <returns>DsSubcategoria</returns>
    Function ConsultarSubcategoriaPorDescripcionSubcategoriaAndIdCategoriaRiesgo(ByVal descripcionSubcategoria As String, ByVal idCategoria As Int32) As DsSubcategoria

    ''' <summary>
    ''' Consulta una subcategoria por descripción y el identificador de la categoría a la cual pertenece
    ''' </summary>
    ''' <param name="idCategoriaRiesgo">Identificador de la categoría del riesgo</param>
    ''' <returns> Dataset de subcategorias con la descripcion del mismo </returns>
    Function ConsultarSubcategoriaPorDescripcionSubcategoriaAndIdCategoria(ByVal idCategoriaRiesgo As Int32, ByVal descripcionSubcategoria As String) As DsSubcategoria

    ''' <summary>
    ''' Guarda una subcategoría en la tabla IDENT_SUBCATEGORIA_RIESGO
    ''' </summary>
    ''' <param name="subcategoria">Dataset subcategoria con la descripcion de la misma</param>
    ''' <returns> El identificador de la subcategoría guardada</returns>
    Function GuardarSubcategoria(ByVal subcategoria As DsSubcategoria, ByVal db As IDataBase) As Int32

    ''' <summary>
    ''' Consulta todas las subcategorías de una categoría por el identificador de la subcategoria y el identificador de la categoría
    ''' </summary>
    ''' <param name="idSubcategoria">Identificador de la subcategoría</param>
    ''' <param name="idCategoria">Identificador de la categoría</param>
    ''' <returns>Dataset de subcategorias</returns>
    Function ConsultarSubcategoriaPorIdSubcategoriaAndIdCategoria(ByVal idSubcategoria As Int32, ByVal idCategoria As Int32) As DsSubcategoria

    ''' <summary>
    ''' Actualiza el identificador del usuario a una Subcategoria 
    ''' </summary>
    ''' <param name="id">Identificador de la Subcategoria</param>
    Sub ActualizarIdUsuarioPorIdSubcategoria(ByVal id As Int32, ByVal idUsuario As Int32, ByVal db As IDataBase)

End Interface
