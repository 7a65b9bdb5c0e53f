Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanAuditoria

Namespace GestorPlaneacionAuditoria

    ''' <summary>
    ''' Business layer for audit objectives. Every query goes straight to the objective DAO; only
    ''' saving adds rules of its own.
    ''' </summary>
    Public Class GestorObjetivoAuditoria
        Private Sub New()
        End Sub

        Private Shared instance As GestorObjetivoAuditoria = Nothing
        ''' <summary>
        ''' Returns the single shared instance, created on the first call. The constructor is
        ''' private, so this is the only way to get one.
        ''' </summary>
        Public Overloads Shared Function getInstance() As GestorObjetivoAuditoria
            If IsNothing(instance) Then
                instance = New GestorObjetivoAuditoria()
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Mètodo utilizado para obtener los objetivos de auditoría asociados a una empresa
        ''' </summary>
        ''' <param name="idEmpresa"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarObjetivosAuditoriaPorEmpresa(ByVal idEmpresa As Integer) As DsObjetivoAuditoria
            Dim daoObjetivoAuditoria As IDaoObjetivoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoObjetivoAuditoria)
            Return daoObjetivoAuditoria.ConsultarObjetivosAuditoriaPorEmpresa(idEmpresa)
        End Function

        ''' <summary>
        ''' Consulta el objetivo de auditoria por identificador
        ''' </summary>
        ''' <param name="idObjetivoAuditoria">Identificador del objetivo de auditoria</param>
        ''' <param name="idEmpresa">Empresa a la cual pertenece el objetivo</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarObjetivoAuditoriaPorIdentificadorParaBusqueda(ByVal idObjetivoAuditoria As Integer, ByVal idEmpresa As Integer) As DsObjetivoAuditoria
            Dim daoObjetivoAuditoria As IDaoObjetivoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoObjetivoAuditoria)
            Return daoObjetivoAuditoria.ConsultarObjetivoAuditoriaPorIdentificadorParaBusqueda(idObjetivoAuditoria, idEmpresa)
        End Function
        ''' <summary>
        ''' Consulta el objetivo de auditoria por descripción
        ''' </summary>
        ''' <param name="descripcionObjetivoAud">Descripción del objetivo de auditoria</param>
        ''' <param name="idEmpresa">Empresa a la cual pertenece el objetivo</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarObjetivoAuditoriaPorDescripcionParaBusqueda(ByVal descripcionObjetivoAud As String, ByVal idEmpresa As Integer) As DsObjetivoAuditoria
            Dim daoObjetivoAuditoria As IDaoObjetivoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoObjetivoAuditoria)
            Return daoObjetivoAuditoria.ConsultarObjetivoAuditoriaPorDescripcionParaBusqueda(descripcionObjetivoAud, idEmpresa)
        End Function

        ''' <summary>
        ''' Consulta el objetivo de auditoria por identificador
        ''' </summary>
        ''' <param name="idObjetivoAuditoria">Identificador del objetivo de auditoria</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarObjetivoAuditoriaPorId(ByVal idObjetivoAuditoria As Integer) As DsObjetivoAuditoria
            Dim daoObjetivoAuditoria As IDaoObjetivoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoObjetivoAuditoria)
            Return daoObjetivoAuditoria.ConsultarObjetivoAuditoriaPorId(idObjetivoAuditoria)
        End Function

        ''' <summary>
        ''' Almacena un objetivo de auditoria
        ''' </summary>
        ''' <param name="objetivoAud"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GuardarObjetivoAuditoria(ByVal objetivoAud As DsObjetivoAuditoria) As Integer
            Dim idObjetivo As Integer
            Dim daoObjetivoAuditoria As IDaoObjetivoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoObjetivoAuditoria)
            Dim daoSql As IDataBase
            ' Only the first row of the incoming dataset is checked and saved. An empty table
            ' fails here, before anything is written.
            Dim objetivo As DsObjetivoAuditoria = daoObjetivoAuditoria.ConsultarObjetivoAudPorNombreAndIdEmpresaParaGuarde(objetivoAud.TblObjetivoAuditoria(0).idEmpresa, objetivoAud.TblObjetivoAuditoria(0).descripcionObjetivoAud)

            If objetivo.TblObjetivoAuditoria.Count > 0 Then

                ' A match with the same id is the record being edited, so it is allowed. A match
                ' with a different id means another objective of the same company already uses
                ' this description. That save is rejected, and the description goes into the error
                ' message.
                If objetivo.TblObjetivoAuditoria(0).idObjetivoAuditoria <> objetivoAud.TblObjetivoAuditoria(0).idObjetivoAuditoria Then
                    Dim excepcion As New ExceptionLogicaNegocio
                    Dim err As ErrorLogicaNegocio = New ErrorLogicaNegocio
                    err.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorObjetivoAudRepetido, objetivoAud.TblObjetivoAuditoria(0).descripcionObjetivoAud)
                    excepcion.agregarError(err)
                    Throw excepcion
                End If
            End If

            ' The duplicate lookup runs before this transaction opens, so it happens outside it.
            daoSql = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' On any failure the insert is rolled back and the exception is rethrown. The
            ' connection is closed in every case, whether the save committed or rolled back.
            Try
                daoSql.BeginTran()
                idObjetivo = daoObjetivoAuditoria.GuardarObjetivoAuditoria(objetivoAud, daoSql)
                daoSql.CommitTran()
            Catch ex As Exception
                daoSql.RollbackTran()
                Throw ex
            Finally
                daoSql.Close()
            End Try

            ' Returns the id that the DAO reports for the saved objective.
            Return idObjetivo
        End Function

        ''' <summary>
        ''' Consulta los objetivos de aud seleccionados de la relacion de plan aud objetivo
        ''' </summary>
        ''' <param name="idPlanAuditoria">Identificador del plan de auditoria</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarObjetivosAudSeleccionados(ByVal idPlanAuditoria As Integer) As DsObjetivoAuditoria
            Dim daoObjetivoAuditoria As IDaoObjetivoAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoObjetivoAuditoria)
            Return daoObjetivoAuditoria.ConsultarObjetivosAudSeleccionados(idPlanAuditoria)

        End Function
    End Class
End Namespace
