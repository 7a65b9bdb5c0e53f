' Declares data access for the requirements a company verifies. It covers lookups by id,
' description or code, saving a requirement, and storing and reading the weight that ties each
' requirement to a category.
#Region "Importa"

Imports Com.Alvozo.LogicaNegocio

#End Region

Imports Com.Alvozo.Comunes


Namespace PlanContinuidadNegocio

#Region "Interfaz DaoRequerimientoBcp"

    Public Interface IDaoRequerimientoBcp

#Region "Metodos Interfaz"

        Function ConsultarRequerimientosAVerificarPorEmpresa(ByVal idEmpresa As Integer) As DsRequerimientoBcp

        Function ConsultarRequerimientoPorIdentificadorAndPorEmpresa(ByVal idRequerimientoBcp As Integer, ByVal idEmpresa As Integer) As DsRequerimientoBcp

        ''' <summary>
        ''' Searches by description within one company.
        ''' </summary>
        Function ConsultarRequerimientoPorDescripcion(ByVal descripcionRequerimiento As String, ByVal idEmpresa As Integer) As DsRequerimientoBcp

        Function ConsultarRequerimientoAVerificarPorId(ByVal idRequerimientoBcp As Integer) As DsRequerimientoBcp

        ''' <summary>
        ''' Lookups by description or code for a company, which a caller can use before saving to
        ''' find an existing match; note the company id comes first here.
        ''' </summary>
        Function ConsultarRequerimientoPorDescripcionAndIdEmpresaParaGuardarRequerimiento(ByVal idEmpresa As Integer, ByVal descripcionRequerimiento As String) As DsRequerimientoBcp

        Function ConsultarRequerimientoPorCodigoAndIdEmpresaParaGuardarRequerimiento(ByVal idEmpresa As Integer, ByVal codigo As String) As DsRequerimientoBcp

        ''' <summary>
        ''' Saves a whole requirement dataset on the caller's database object and returns an
        ''' Integer.
        ''' </summary>
        Function GuardarRequerimiento(ByVal requerimiento As DsRequerimientoBcp, ByVal db As IDataBase) As Integer

        Function ConsultarSeleccionDeCategoriasParaBcp(ByVal idEmpresa As Integer) As DsCategoriaBcp

        ''' <summary>
        ''' No As clause, so it returns Object. It checks a weight row, which a caller can use to
        ''' choose between the update and the insert below.
        ''' </summary>
        Function ConsultarExistenciaDeRelacionRequerimientoCategoria(ByVal pesosCategorias As DsRequerimientoCategoria.TblRequerimientoCategoriaRow, ByVal db As IDataBase)

        ''' <summary>
        ''' Update branch for a category weight; it takes the same row type as the insert below and
        ''' returns an Integer.
        ''' </summary>
        Function ActulizarRelacionCategoriaRequerimiento(ByVal pesosCategorias As DsRequerimientoCategoria.TblRequerimientoCategoriaRow, ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' Insert branch for a category weight, with the same parameters as the update.
        ''' </summary>
        Function GuardarRelacionCategoriaRequerimiento(ByVal pesosCategorias As DsRequerimientoCategoria.TblRequerimientoCategoriaRow, ByVal db As IDataBase) As Integer

        Function ConsultarPesosAsignadosARequerimientosPorCategoria(ByVal idEmpresa As Integer) As DsRequerimientoCategoria

        ''' <summary>
        ''' Lists a category's requirements on the caller's database object.
        ''' </summary>
        Function ConsultarRequerimientosAsociadasACategoria(ByVal idCategoriaBcp As Integer, ByVal db As IDataBase) As DsRequerimientoBcp

        ''' <summary>
        ''' Keyed by requirement and category, with no round, like the weight query of the category
        ''' contract.
        ''' </summary>
        Function ConsultarImpactoDeRequerimientosPorCategoria(ByVal idRequerimientoBcp As Integer, _
                                                              ByVal idCategoriaBcp As Integer) As DsRequerimientoCategoria
#End Region

    End Interface

#End Region

End Namespace
