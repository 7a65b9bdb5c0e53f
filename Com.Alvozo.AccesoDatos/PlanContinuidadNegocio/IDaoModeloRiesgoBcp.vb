' Declares data access for choosing a company's risk model and the categories tied to it. Past
' choices are removed or made inactive, new ones are stored, and change is checked against the
' last monitoring. Most writes take the caller's IDataBase, so a whole re-selection can run on one
' database object.
#Region "Importa"

Imports Com.Alvozo.LogicaNegocio

#End Region

Imports Com.Alvozo.Comunes

Namespace PlanContinuidadNegocio

#Region "Interfaz DaoModeloRiesgoBcp"

    Public Interface IDaoModeloRiesgoBcp

#Region "Metodos Interfaz"

        Function ConsultarSiYaSeHaSeleccionadoModeloDeRiesgoPorEmpresa(ByVal idEmpresa As Integer) As DsModRiesgo

        ''' <summary>
        ''' Removes an earlier model choice by model id; with the save below it forms a replace step
        ''' on one database object.
        ''' </summary>
        Sub EliminarSeleccionAnteriorDeModeloParaBcp(ByVal idModRiesgo As Integer, ByVal db As IDataBase)

        Sub GuardarSeleccionModeloRiesgoParaBCP(ByVal modeloRiesgoBcp As DsModRiesgo, ByVal db As IDataBase)

        ''' <summary>
        ''' No As clause, so the return type is Object. It takes a category code string besides the
        ''' ids.
        ''' </summary>
        Function InsertarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp(ByVal idCategoriaRiesgo As Integer, _
                                            ByVal idEmpresa As Integer, ByVal codigoCategoria As String, ByVal db As IDataBase)

        ''' <summary>
        ''' Lets a caller check for an existing category before inserting, deleting or inactivating
        ''' it.
        ''' </summary>
        Function ConsultarExistenciaCategoriaEnCategoriasBcp(ByVal idCategoriaRiesgo As Integer, _
                             ByVal idEmpresa As Integer, ByVal db As IDataBase) As DsCategoriaBcp

        ''' <summary>
        ''' Removes the category link; the method below keeps the row and marks it inactive instead,
        ''' with the same parameters.
        ''' </summary>
        Sub EliminarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp(ByVal idCategoriaRiesgo As Integer, _
                                         ByVal idEmpresa As Integer, ByVal db As IDataBase)

        Sub InactivarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp(ByVal idCategoriaRiesgo As Integer, _
                                                                          ByVal idEmpresa As Integer, ByVal db As IDataBase)

        Function ConsultarCategoriasPorEmpresaAndSeleccionadasParaBcp(ByVal idEmpresa As Integer) As DsCategoriaBcp

        ''' <summary>
        ''' Compares the current model choice with the one in force at the last monitoring.
        ''' </summary>
        Function ConsultarCambioModeloRiesgoRespectoAultimoMonitoreo(ByVal idEmpresa As Integer) As DsModRiesgo

        Sub ActualizarSeleccionModeloParaNuevoMonitoreo(ByVal idEmpresa As Integer, ByVal db As IDataBase)

        Sub ActualizarEstadoCategoria(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer, ByVal db As IDataBase)

#End Region

    End Interface

#End Region

End Namespace
