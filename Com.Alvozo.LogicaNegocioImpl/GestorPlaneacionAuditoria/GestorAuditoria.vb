' Business-layer managers for audit plans, chapters and standards, each a lazily created singleton
' with no state of its own. Read methods resolve a DAO from LocalizadorAccesoDatos and return its
' dataset unchanged. Write methods get an IDataBase from the same locator, begin a transaction and
' pass that handle to every DAO write. On success they commit; on any exception they roll back and
' rethrow; in both cases they close the handle in Finally. GuardarCapitulo and GuardarNorma first
' reject a description already used by another record of the same company, before any transaction
' is opened.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.PlanAuditoria
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Comunes.Excepciones
Imports Com.Alvozo.Excepciones
Imports Com.Alvozo.Comunes

Namespace GestorPlaneacionAuditoria
    ''' <summary>
    ''' Coordinates replacing a company's current audit plan with a new one.
    ''' </summary>
    Public Class GestorAuditoria

        Private Shared instance As GestorAuditoria = Nothing

        Private Sub New()
        End Sub


        ''' <summary>
        ''' Lazily creates the single instance; the private constructor makes this the only way to
        ''' get one.
        ''' </summary>
        Public Shared Function getInstance() As GestorAuditoria
            If IsNothing(instance) Then
                instance = New GestorAuditoria()
            End If
            Return instance
        End Function

        'Consulta la auditoria actual de la empresa en la base de datos
        Public Function CargarAuditoriaActual(ByVal idEmpresa As Integer, ByVal tipoAuditoria As Integer) As DsPlanAuditoria
            Dim daoAuditoria As IDaoAuditoria
            daoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAuditoria)
            Return daoAuditoria.CargarAuditoriaActual(idEmpresa, tipoAuditoria)
        End Function

        ''' <summary>
        ''' Expects at least one row in TblPlanAuditoria, and only row 0 supplies idEmpresa and
        ''' tipoAuditoria. Returns the id the DAO produces for the new plan; if any step fails, the
        ''' exception propagates and no id is returned.
        ''' </summary>
        Public Function AbrirNuevaAuditoria(ByVal auditoriaActual As DsPlanAuditoria) As Integer
            Dim idPlanAuditoria As Integer
            Dim daoAuditoria As IDaoAuditoria
            daoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAuditoria)
            Dim daoPlanAuditoria As IDaoPlanAuditoria
            daoPlanAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanAuditoria)
            Dim dataBase As IDataBase
            dataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Try
                dataBase.BeginTran()
                ' The current plans are looked up before the new one is created, so the new plan
                ' is never among the rows passed to CambiarAuditoriaActual. If there are no
                ' current plans, the loop is skipped and the new plan is still opened.
                Dim dsAuditoriaActual As DsPlanAuditoria = daoAuditoria.CargarAuditoriaActual(auditoriaActual.TblPlanAuditoria(0).idEmpresa, auditoriaActual.TblPlanAuditoria(0).tipoAuditoria)
                If dsAuditoriaActual.TblPlanAuditoria.Count > 0 Then
                    For Each rowAuditoria As DsPlanAuditoria.TblPlanAuditoriaRow In dsAuditoriaActual.TblPlanAuditoria
                        daoAuditoria.CambiarAuditoriaActual(rowAuditoria.idPlanAuditoria, dataBase)
                    Next
                End If
                ' The activities selected for the previous plan of this audit type are deleted
                ' with the same dataBase handle, between BeginTran and CommitTran. A failure in
                ' AbrirNuevaAuditoria below therefore reaches the same RollbackTran as the
                ' deletion and the changes to the old plans.
                daoPlanAuditoria.EliminarActividadesSeleccionadasParaPlanAuditoriaAnterior(auditoriaActual.TblPlanAuditoria(0).tipoAuditoria, dataBase)
                idPlanAuditoria = daoAuditoria.AbrirNuevaAuditoria(auditoriaActual, dataBase)

                dataBase.CommitTran()

            Catch ex As Exception
                dataBase.RollbackTran()
                ' Rethrowing after the rollback lets the caller see the failure instead of a
                ' default id.
                Throw ex
            Finally
                ' Close runs after either the commit or the rollback.
                dataBase.Close()
            End Try
            Return idPlanAuditoria
        End Function


    End Class

    ''' <summary>
    ''' Manages chapters; apart from the save, every method forwards its arguments to IDaoCapitulo
    ''' and returns its dataset.
    ''' </summary>
    Public Class GestorCapitulo
        Private Shared instance As GestorCapitulo = Nothing

        Private Sub New()
        End Sub

        Public Shared Function getInstance() As GestorCapitulo
            If IsNothing(instance) Then
                instance = New GestorCapitulo()
            End If
            Return instance
        End Function

        'Consulta los capitulos por el id de la empresa
        Public Function ConsultarCapitulosPorEmpresa(ByVal idEmpresa As Integer) As DsCapitulo
            Dim daoCapitulo As IDaoCapitulo
            daoCapitulo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCapitulo)
            Return daoCapitulo.ConsultarCapitulosPorEmpresa(idEmpresa)
        End Function

        'Consulta los datos de un Capitulo en la base de datos
        Public Function ConsultarCapituloPorId(ByVal idCapitulo As Integer) As DsCapitulo
            Dim daoCapitulo As IDaoCapitulo
            daoCapitulo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCapitulo)
            Return daoCapitulo.ConsultarCapituloPorId(idCapitulo)
        End Function

        'Guarda el capitulo en la base de datos
        Public Function GuardarCapitulo(ByVal capitulo As DsCapitulo) As Integer
            Dim daoCapitulo As IDaoCapitulo
            daoCapitulo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCapitulo)
            ' Duplicate check: looks for a chapter with the same description in the same company
            ' and compares only the first match's id. Example: company 3 already has chapter id 5
            ' with that description. Saving id 5 passes as an edit of itself, while saving id 7
            ' throws ExceptionLogicaNegocio with the ErrorCapituloRepetido message formatted with
            ' the description.
            Dim dsCapitulo As DsCapitulo = daoCapitulo.ConsultarCapituloPorDescripcionAndIdEmpresaParaGuarde(capitulo.TblCapitulo(0).idEmpresa, capitulo.TblCapitulo(0).descripcionCapitulo)
            If dsCapitulo.TblCapitulo.Count > 0 AndAlso dsCapitulo.TblCapitulo(0).idCapitulo <> capitulo.TblCapitulo(0).idCapitulo Then
                Dim excepcion As New ExceptionLogicaNegocio()
                Dim error1 As New ErrorLogicaNegocio()
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCapituloRepetido, capitulo.TblCapitulo(0).descripcionCapitulo)
                excepcion.agregarError(error1)
                Throw excepcion
            Else
                Dim dataBase As IDataBase
                dataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
                Try
                    dataBase.BeginTran()
                    Dim idCapitulo As Integer
                    idCapitulo = daoCapitulo.GuardarCapitulo(capitulo, dataBase)

                    dataBase.CommitTran()
                    ' Returning from inside Try still runs Finally, so the connection is closed
                    ' after the commit and before the caller receives the id.
                    Return idCapitulo
                Catch ex As Exception
                    dataBase.RollbackTran()
                    Throw ex
                Finally
                    dataBase.Close()
                End Try
            End If
        End Function


        'Consulta los datos de un capitulo en la base de datos
        Public Function ConsultarCapituloPorIdentificadorParaBusqueda(ByVal idCapitulo As Integer, ByVal idEmpresa As Integer) As DsCapitulo
            Dim daoCapitulo As IDaoCapitulo
            daoCapitulo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCapitulo)
            Return daoCapitulo.ConsultarCapituloPorIdentificadorParaBusqueda(idCapitulo, idEmpresa)
        End Function

        'Consulta los datos de un capitulo en la base de datos
        Public Function ConsultarCapituloPorDescripcionParaBusqueda(ByVal idEmpresa As Integer, ByVal descripcionCapitulo As String) As DsCapitulo
            Dim daoCapitulo As IDaoCapitulo
            daoCapitulo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCapitulo)
            Return daoCapitulo.ConsultarCapituloPorDescripcionParaBusqueda(idEmpresa, descripcionCapitulo)
        End Function

        'Consulta los tipos de capitulo en la base de datos
        Public Function ConsultarTipoCapitulos() As DsTipoCapitulo
            Dim daoCapitulo As IDaoCapitulo
            daoCapitulo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCapitulo)
            Return daoCapitulo.ConsultarTipoCapitulos()
        End Function

        'Consulta los datos de los capitulos en la base de datos por empresa
        Public Function ConsultarCapitulosPorEmpresaAndTipoAuditoria(ByVal idEmpresa As Integer, ByVal opcion As Integer) As DsCapitulo
            Dim daoCapitulo As IDaoCapitulo
            daoCapitulo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCapitulo)
            Return daoCapitulo.ConsultarCapitulosPorEmpresaAndTipoAuditoria(idEmpresa, opcion)
        End Function

        'Consulta los datos de un capitulo por id del plan de mejoramiento de auditoria seleccionada
        Public Function ConsultarDatosCapituloPorIdPlanMejoramientoAuditoria(ByVal idPlanMejoramientoAuditoria As Integer) As DsCapitulo
            Dim daoCapitulo As IDaoCapitulo
            daoCapitulo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCapitulo)
            Return daoCapitulo.ConsultarDatosCapituloPorIdPlanMejoramientoAuditoria(idPlanMejoramientoAuditoria)
        End Function

    End Class
    ''' <summary>
    ''' Manages standards the same way GestorCapitulo manages chapters; the lookups add an opcion
    ''' value that is passed unchanged to IDaoNorma.
    ''' </summary>
    Public Class GestorNorma
        Private Shared instance As GestorNorma = Nothing

        Private Sub New()
        End Sub

        Public Shared Function getInstance() As GestorNorma
            If IsNothing(instance) Then
                instance = New GestorNorma()
            End If
            Return instance
        End Function

        'Consulta la norma por empresa
        Public Function ConsultarNormasPorEmpresaAndTipoAuditoria(ByVal idEmpresa As Integer, ByVal opcion As Integer) As DsNorma
            Dim daoNorma As IDaoNorma
            daoNorma = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoNorma)
            Return daoNorma.ConsultarNormasPorEmpresaAndTipoAuditoria(idEmpresa, opcion)
        End Function


        'Consulta la norma por id para la busqueda
        Public Function ConsultarNormaPorIdentificadorAndTipoAuditoriaParaBusqueda(ByVal idEmpresa As Integer, ByVal idNorma As Integer, ByVal opcion As Integer) As DsNorma
            Dim daoNorma As IDaoNorma
            daoNorma = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoNorma)
            Return daoNorma.ConsultarNormaPorIdentificadorAndTipoAuditoriaParaBusqueda(idEmpresa, idNorma, opcion)
        End Function

        'Consulta la norma por descripcion para la busqueda
        Public Function ConsultarNormaPorDescripcionAndTipoAuditoriaParaBusqueda(ByVal idEmpresa As Integer, ByVal descripcionNorma As String, ByVal opcion As Integer) As DsNorma
            Dim daoNorma As IDaoNorma
            daoNorma = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoNorma)
            Return daoNorma.ConsultarNormaPorDescripcionAndTipoAuditoriaParaBusqueda(idEmpresa, descripcionNorma, opcion)
        End Function

        'Guarda la norma
        Public Function GuardarNorma(ByVal norma As DsNorma) As Integer
            Dim daoNorma As IDaoNorma
            daoNorma = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoNorma)
            ' Same duplicate rule as for chapters: a matching description in the same company is
            ' accepted only when the first match has the id being saved. Otherwise
            ' ErrorNormaRepetida is raised before any transaction starts, for example when saving
            ' id 7 while id 5 already holds that description.
            Dim dsNorma As DsNorma = daoNorma.ConsultarNormaPorDescripcionAndIdEmpresaParaGuarde(norma.TblNorma(0).idEmpresa, norma.TblNorma(0).descripcionNorma)
            If dsNorma.TblNorma.Count > 0 AndAlso dsNorma.TblNorma(0).idNorma <> norma.TblNorma(0).idNorma Then
                Dim excepcion As New ExceptionLogicaNegocio()
                Dim error1 As New ErrorLogicaNegocio()
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorNormaRepetida, norma.TblNorma(0).descripcionNorma)
                excepcion.agregarError(error1)
                Throw excepcion
            Else
                Dim dataBase As IDataBase
                dataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
                Try
                    dataBase.BeginTran()
                    Dim idNorma As Integer
                    idNorma = daoNorma.GuardarNorma(norma, dataBase)

                    dataBase.CommitTran()
                    ' As in GuardarCapitulo, Finally closes the handle after the commit and before
                    ' the new id reaches the caller.
                    Return idNorma
                Catch ex As Exception
                    dataBase.RollbackTran()
                    Throw ex
                Finally
                    dataBase.Close()
                End Try
            End If
        End Function
    End Class
End Namespace
