' Business logic for BCP requirements (requerimientos), exposed through a single lazily created
' instance. Queries pass straight through to the IDaoRequerimientoBcp obtained from
' LocalizadorAccesoDatos. GuardarRequerimiento runs its checks in order before writing. First, the
' description must not belong to another requirement of the same company. Next, a non-empty code
' must not belong to one either. Finally, a row with id 0 is saved only when the company has at
' least one selected BCP category. Each failed rule is reported as an ExceptionLogicaNegocio
' holding one ErrorLogicaNegocio, and the write runs inside a transaction that is rolled back on
' any exception.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio

Namespace GestorBCP
Public Class GestorRequerimientoBcp
#Region "Atributos"

    Private Shared instance As GestorRequerimientoBcp = Nothing

#End Region

#Region "Constructor"

    Private Sub New()
    End Sub

#End Region

#Region "Métodos"

    ''' <summary>
    ''' The first call creates the instance and later calls return it; the private constructor
    ''' leaves no other way to obtain one.
    ''' </summary>
    Public Shared Function getInstance() As GestorRequerimientoBcp

        If IsNothing(instance) Then
            instance = New GestorRequerimientoBcp
        End If

        Return instance
    End Function


    ''' <summary>
    ''' Metodo que consulta los requerimientos a verificar por el ente
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <returns>DataSet</returns>
    Public Function ConsultarRequerimientosAVerificarPorEmpresa(idEmpresa As Integer) As DsRequerimientoBcp
        ' Read-only: no IDataBase or transaction is involved, and the DAO's dataset is returned as
        ' it comes.
        Dim DaoRequerimientoBcp As IDaoRequerimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRequerimientoBcp)
        Dim valor As DsRequerimientoBcp = DaoRequerimientoBcp.ConsultarRequerimientosAVerificarPorEmpresa(idEmpresa)
        Return valor
    End Function

    ''' <summary>
    ''' Metodo que consulta un requerimiento por el identificador
    ''' </summary>
    ''' <param name="idRequerimientoBcp">Identificador del requerimiento</param>
    ''' <param name="idEmpresa">identificador de la empresa</param>
    ''' <returns>DataSet</returns>
    Public Function ConsultarRequerimientoPorIdentificadorAndPorEmpresa(idRequerimientoBcp As Integer, idEmpresa As Integer) As DsRequerimientoBcp
        Dim DaoRequerimientoBcp As IDaoRequerimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRequerimientoBcp)
        Dim requerimiento As DsRequerimientoBcp = DaoRequerimientoBcp.ConsultarRequerimientoPorIdentificadorAndPorEmpresa(idRequerimientoBcp, idEmpresa)
        Return requerimiento
    End Function
    ''' <summary>
    ''' Metodo que consulta un requerimiento por la descripcion del mismo
    ''' </summary>
    ''' <param name="descripcionRequerimiento">Descripcion del requerimiento</param>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <returns>DataSet</returns>
    Public Function ConsultarRequerimientoPorDescripcion(descripcionRequerimiento As String, idEmpresa As Integer) As DsRequerimientoBcp
        Dim DaoRequerimientoBcp As IDaoRequerimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRequerimientoBcp)
        Dim requerimiento As DsRequerimientoBcp = DaoRequerimientoBcp.ConsultarRequerimientoPorDescripcion(descripcionRequerimiento, idEmpresa)
        Return requerimiento
    End Function

    ''' <summary>
    ''' Metodo que permite consultar requerimientos por id
    ''' </summary>
    ''' <param name="idRequerimientoBcp">Identificador del requerimiento</param>
    ''' <returns>DataSet</returns>
    Public Function ConsultarRequerimientoAVerificarPorId(idRequerimientoBcp As Integer) As DsRequerimientoBcp
        Dim DaoRequerimientoBcp As IDaoRequerimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRequerimientoBcp)
        Dim valor As DsRequerimientoBcp = DaoRequerimientoBcp.ConsultarRequerimientoAVerificarPorId(idRequerimientoBcp)
        Return valor
    End Function

    ''' <summary>
    ''' Método que permite guardar o editar un requerimiento
    ''' </summary>
    ''' <param name="requerimiento">Datos del requerimiento.</param>
    ''' <returns>Identificador del requerimiento generado o actualizado.</returns>
    ''' <remarks>Este método tiene la posibilidad de lanzar una excepción en caso de error.</remarks>
    Public Function GuardarRequerimiento(requerimiento As DsRequerimientoBcp)
        Dim dao As IDaoRequerimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRequerimientoBcp)
        ' Only the first row of the dataset is examined; this DAO method takes idEmpresa before
        ' the description, the reverse of ConsultarRequerimientoPorDescripcion.
        Dim requerimientoRepetido = dao.ConsultarRequerimientoPorDescripcionAndIdEmpresaParaGuardarRequerimiento(requerimiento.TblRequerimientoBcp(0).idEmpresa, requerimiento.TblRequerimientoBcp(0).descripcionRequerimiento)

        ' A match is rejected only when it is a different requirement. A found id of 12 with an
        ' incoming id of 12 passes as the same record, while an incoming id of 0 or 15 raises the
        ' error with the description placed in the message.
        If (requerimientoRepetido.TblRequerimientoBcp.Count > 0 AndAlso requerimientoRepetido.TblRequerimientoBcp(0).idRequerimientoBcp <> requerimiento.TblRequerimientoBcp(0).idRequerimientoBcp) Then
            Dim exceptionLogicaNegocio As New ExceptionLogicaNegocio
            Dim errorLogicaNegocio As New ErrorLogicaNegocio

            errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorRequerimientoRepetido, requerimiento.TblRequerimientoBcp(0).descripcionRequerimiento)

            exceptionLogicaNegocio.agregarError(errorLogicaNegocio)
            Throw exceptionLogicaNegocio
        End If

        ' The code check runs only when a code is given; this method does not test uniqueness of
        ' an empty code.
        If (requerimiento.TblRequerimientoBcp(0).codigo <> "") Then
            requerimientoRepetido = dao.ConsultarRequerimientoPorCodigoAndIdEmpresaParaGuardarRequerimiento(requerimiento.TblRequerimientoBcp(0).idEmpresa, requerimiento.TblRequerimientoBcp(0).codigo)

            ' The same rule as the description check, keyed by codigo: a match with a different
            ' idRequerimientoBcp is refused.
            If (requerimientoRepetido.TblRequerimientoBcp.Count > 0 AndAlso requerimientoRepetido.TblRequerimientoBcp(0).idRequerimientoBcp <> requerimiento.TblRequerimientoBcp(0).idRequerimientoBcp) Then
                Dim exceptionLogicaNegocio As New ExceptionLogicaNegocio
                Dim errorLogicaNegocio As New ErrorLogicaNegocio

                ' A repeated code is reported with the ErrorCodigoRequerimientoRepetido text.
                errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCodigoRequerimientoRepetido, requerimiento.TblRequerimientoBcp(0).codigo)

                exceptionLogicaNegocio.agregarError(errorLogicaNegocio)
                Throw exceptionLogicaNegocio
            End If
        End If

        ' The database is obtained only after the validations pass, so a rejected save never opens
        ' a transaction.
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim resultado As Integer

        Try
            dataBase.BeginTran()
            ' An id of 0 adds a precondition: ConsultarSeleccionDeCategoriasParaBcp must return at
            ' least one category row for the company, otherwise SeleccionCategoriaObligatoria is
            ' thrown. Any other id saves without this check.
            If (requerimiento.TblRequerimientoBcp(0).idRequerimientoBcp = 0) Then
                Dim idEmpresa As Integer = requerimiento.TblRequerimientoBcp(0).idEmpresa
                Dim validacionCategorias = dao.ConsultarSeleccionDeCategoriasParaBcp(idEmpresa)
                If (validacionCategorias.TblCategoriaBcp.Count > 0) Then
                    resultado = dao.GuardarRequerimiento(requerimiento, dataBase)
                Else
                    Dim exceptionLogicaNegocio As New ExceptionLogicaNegocio
                    Dim errorLogicaNegocio As New ErrorLogicaNegocio

                    errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.SeleccionCategoriaObligatoria)

                    exceptionLogicaNegocio.agregarError(errorLogicaNegocio)
                    ' Thrown inside the Try, so it passes through the Catch, which rolls back the
                    ' open transaction and rethrows it to the caller.
                    Throw exceptionLogicaNegocio
                End If
            Else

                resultado = dao.GuardarRequerimiento(requerimiento, dataBase)
            End If

            dataBase.CommitTran()
        Catch e As Exception
            dataBase.RollbackTran()
            Throw e
        Finally
            dataBase.Close()
        End Try

        ' resultado holds the DAO's return value and is reached only after a successful commit.
        Return resultado
    End Function


#End Region

End Class
End Namespace
