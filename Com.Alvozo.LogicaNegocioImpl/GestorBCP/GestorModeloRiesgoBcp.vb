Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace GestorBCP
    ''' <summary>
    ''' Single shared instance that saves a company's risk model selection for the continuity plan
    ''' and the risk categories attached to it.
    ''' </summary>
    Public Class GestorModeloRiesgoBcp
        Private Shared instance As GestorModeloRiesgoBcp = Nothing

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The instance is created on the first call and then returned to every caller.
        ''' </summary>
        Public Shared Function getInstance() As GestorModeloRiesgoBcp
            If IsNothing(instance) Then
                instance = New GestorModeloRiesgoBcp
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Replaces or sets the company's selected risk model in one transaction. Row 0 of
        ''' TblModRiesgo must carry idEmpresa and idModRiesgo; other rows are ignored. If the stored
        ''' model equals the incoming one, nothing is written and the empty transaction commits.
        ''' </summary>
        Public Sub GuardarSeleccionModeloRiesgoParaBCP(ByVal modeloRiesgoBcp As DsModRiesgo)
            Dim daoModeloRiesgoBcp As IDaoModeloRiesgoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgoBcp)
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                db.BeginTran()
                ' An empty TblModRiesgo throws here, before any write, and the catch rolls back.
                Dim idEmpresa As Integer = modeloRiesgoBcp.TblModRiesgo(0).idEmpresa
                Dim dsModRiesgo As DsModRiesgo = daoModeloRiesgoBcp.ConsultarSiYaSeHaSeleccionadoModeloDeRiesgoPorEmpresa(idEmpresa)
                If dsModRiesgo.TblModRiesgo.Count > 0 Then
                    'Caso1 : en tabla seleccion hay registro de alguna sesion
                    'el mod riesgo consultado es dif al enviado
                    'se debe actualizar el mod riesgo en el modRiesgoSesion
                    'en cat riesgo se actualiza el estado activa al idCatRiego asoc al mod riesgo, not idCatRiesgo asoc al mod riesgo selec
                    'se envia a guardar el mod riesgo en tabla seleccion
                    'y las cat riesg asoc con el mod riesgo sel en la tabla categoria.
                    '-----------------------------------------------------------------------------
                    'caso 2: en tabla seleccion hay registro de alguna sesion
                    'el mod riesg consultado es el mismo al enviado, no se hace nada
                    If dsModRiesgo.TblModRiesgo(0).idModRiesgo <> modeloRiesgoBcp.TblModRiesgo(0).idModRiesgo Then
                        'primer paso
                        daoModeloRiesgoBcp.EliminarSeleccionAnteriorDeModeloParaBcp(dsModRiesgo.TblModRiesgo(0).idModRiesgo, db)
                        'segundo paso
                        EliminarRelacionDeCategoriasConBCP(dsModRiesgo.TblModRiesgo(0).idModRiesgo, idEmpresa, db)
                        'tercer paso
                        daoModeloRiesgoBcp.GuardarSeleccionModeloRiesgoParaBCP(modeloRiesgoBcp, db)
                        'cuarto paso
                        EstablecerRelacionDeCategoriasConBCP(modeloRiesgoBcp, db)
                    End If
                Else
                    'Caso3 : en tabla seleccion NO hay registro de ninguna sesion
                    'se guarda el mod riesgo en tabla seleccion
                    'y las cat riesg asoc con el mod riesgo sel en la tabla categoria
                    daoModeloRiesgoBcp.GuardarSeleccionModeloRiesgoParaBCP(modeloRiesgoBcp, db)
                    ' The new selection is saved before its categories are attached. If the model
                    ' has no categories, EstablecerRelacionDeCategoriasConBCP throws and the saved
                    ' selection is rolled back.
                    EstablecerRelacionDeCategoriasConBCP(modeloRiesgoBcp, db)
                End If
                ' Commits only after every step above succeeds, so a partial switch of model is
                ' never kept.
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                ' Runs on both success and failure, after the commit or rollback.
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Detaches the categories of the previous model from the company. While a current
        ''' monitoring round exists the rows are kept and only inactivated. With no round they are
        ''' deleted. A model with no categories leaves everything unchanged.
        ''' </summary>
        Protected Sub EliminarRelacionDeCategoriasConBCP(ByVal idModRiesgo As Integer, ByVal idEmpresa As Integer, ByVal db As IDataBase)
            Dim daoModeloRiesgoBcp As IDaoModeloRiesgoBcp
            daoModeloRiesgoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgoBcp)
            Dim daoModeloRiesgo As IDaoModeloRiesgo
            daoModeloRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgo)
            Dim daoMonitoreoBcp As IDaoMonitoreoBcp
            daoMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoBcp)

            Dim dsCategorias As DsCategoriaRiesgo
            dsCategorias = daoModeloRiesgo.ConsultarCategoriasAsociadasAModeloDeRiesgo(idModRiesgo, idEmpresa, db)

            If dsCategorias.TblCategoriaRiesgo.Count > 0 Then
                'consultamos si existe monitoreo , y proseguimos con el proceso
                Dim dsMonitoreoBcp As DsMonitoreoBcp
                dsMonitoreoBcp = daoMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)
                If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
                    'solo se cambia el estado de la categoria  asociada
                    For Each categoria As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsCategorias.TblCategoriaRiesgo
                        Dim idCategoria As Integer = categoria.idCategoriaRiesgo
                        daoModeloRiesgoBcp.InactivarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp(idCategoria, idEmpresa, db)
                    Next
                Else
                    'se elimina la relacion cat, mod, emp
                    For Each categoria As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsCategorias.TblCategoriaRiesgo
                        Dim idCategoria As Integer = categoria.idCategoriaRiesgo
                        daoModeloRiesgoBcp.EliminarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp(idCategoria, idEmpresa, db)
                    Next
                End If

            End If
        End Sub

        ''' <summary>
        ''' Attaches every category of the model in row 0 to the company. A category that already
        ''' has a row is reactivated instead of inserted again, so switching back to an earlier
        ''' model adds no duplicates.
        ''' </summary>
        Protected Sub EstablecerRelacionDeCategoriasConBCP(ByVal modeloRiesgoBcp As DsModRiesgo, ByVal db As IDataBase)
            Dim daoModeloRiesgoBcp As IDaoModeloRiesgoBcp
            daoModeloRiesgoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgoBcp)
            Dim daoModeloRiesgo As IDaoModeloRiesgo
            daoModeloRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgo)
            Dim exceptionToThrow As LogicaNegocio.ExceptionLogicaNegocio
            Dim errorToAdd As LogicaNegocio.ErrorLogicaNegocio
            Dim idModRiesgo As Integer = modeloRiesgoBcp.TblModRiesgo(0).idModRiesgo
            Dim idEmpresa As Integer = modeloRiesgoBcp.TblModRiesgo(0).idEmpresa
            Dim dsCategorias As DsCategoriaRiesgo = daoModeloRiesgo.ConsultarCategoriasAsociadasAModeloDeRiesgo(idModRiesgo, idEmpresa, db)

            If dsCategorias.TblCategoriaRiesgo.Count > 0 Then
                For Each categoria As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsCategorias.TblCategoriaRiesgo
                    'si  ya esxisten categorias asociadoas al mod riesg sesion en el nuevo modriesg solo se las cambia los estados
                    'si no estne se las inserat 
                    Dim idCategoria As Integer
                    Dim codigoCat As String
                    idCategoria = categoria.idCategoriaRiesgo
                    ' A null category code is stored as an empty string.
                    If Not categoria.IscodigoNull() Then
                        codigoCat = categoria.codigo
                    Else
                        codigoCat = ""
                    End If

                    Dim dsCats As DsCategoriaBcp
                    dsCats = daoModeloRiesgoBcp.ConsultarExistenciaCategoriaEnCategoriasBcp(idCategoria, idEmpresa, db)
                    'verificamos si existen repetidas , vs no repetidas
                    If dsCats.TblCategoriaBcp.Count > 0 Then
                        'solo se cambiaria el estado
                        daoModeloRiesgoBcp.ActualizarEstadoCategoria(idEmpresa, idCategoria, db)
                    Else
                        daoModeloRiesgoBcp.InsertarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp(idCategoria, idEmpresa, codigoCat, db)
                    End If

                Next
            Else

                'si no existe categorias asociadas al modelo de riesgo respectivo , se genera una excepcion
                exceptionToThrow = New LogicaNegocio.ExceptionLogicaNegocio
                errorToAdd = New LogicaNegocio.ErrorLogicaNegocio
                errorToAdd.Descripcion = String.Format(My.Resources.DescripcionErrores.ModeloSinCategorias)
                exceptionToThrow.agregarError(errorToAdd)
                ' A model with no categories is rejected. Callers roll back the whole selection.
                Throw exceptionToThrow
            End If
        End Sub


        Public Function ConsultarCategoriasPorEmpresaAndSeleccionadasParaBcp(ByVal idEmpresa As Integer) As DsCategoriaBcp
            Dim daoModeloRiesgoBcp As IDaoModeloRiesgoBcp
            daoModeloRiesgoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgoBcp)
            Return daoModeloRiesgoBcp.ConsultarCategoriasPorEmpresaAndSeleccionadasParaBcp(idEmpresa)
        End Function

        ''' <summary>
        ''' Applies the user's category choices in one transaction. Selected rows are inserted or
        ''' re-created, unselected ones are deleted. One failing row undoes the whole batch.
        ''' </summary>
        Public Sub GuardarCategoriasSeleccionadasParaBcp(ByVal categorias As DsCategoriaBcp)
            Dim daoModeloRiesgoBcp As IDaoModeloRiesgoBcp
            daoModeloRiesgoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgoBcp)
            Dim daoCategoriaRiesgo As IDaoCategoriaRiesgo
            daoCategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgo)
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                db.BeginTran()
                Dim idModRiesgo As Integer = categorias.TblCategoriaBcp(0).idEmpresa
                For Each categoria As DsCategoriaBcp.TblCategoriaBcpRow In categorias.TblCategoriaBcp
                    Dim idCategoriaRiesgo As Integer = categoria.idCategoriaRiesgo
                    ' Row 0 is read without a count check, so an unknown category id throws and
                    ' rolls back the batch.
                    Dim dsCategoria As DsCategoriaRiesgo = daoCategoriaRiesgo.ConsultarCategoriaRiesgoPoridCategoriaRiesgo(idCategoriaRiesgo)
                    ' A null category code is stored as an empty string.
                    Dim codigoCat As String = If(dsCategoria.TblCategoriaRiesgo(0).IscodigoNull(), "", dsCategoria.TblCategoriaRiesgo(0).codigo)
                    If categoria.seleccionCategoria = True Then
                        'si es true se apa a guardarse : crearse o volverse a crearse el estado a true
                        daoModeloRiesgoBcp.InsertarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp(idCategoriaRiesgo, idModRiesgo, codigoCat, db)

                    Else
                        daoModeloRiesgoBcp.EliminarCategoriaAsociadaAModeloDeRiesgoSeleccionadoParaBcp(idCategoriaRiesgo, idModRiesgo, db)
                    End If
                Next
                db.CommitTran()
            Catch exc As Exception
                db.RollbackTran()
                Throw exc
            Finally
                db.Close()
            End Try
        End Sub

        Public Function ConsultarCambioEnModeloRiesgo(ByVal idEmpresa As Integer) As DsModRiesgo
            Dim daoModeloRiesgoBcp As IDaoModeloRiesgoBcp
            daoModeloRiesgoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgoBcp)
            Return daoModeloRiesgoBcp.ConsultarCambioModeloRiesgoRespectoAultimoMonitoreo(idEmpresa)
        End Function
    End Class
End Namespace
