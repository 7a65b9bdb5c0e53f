Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos

Namespace GestorConfiguracion
''' <summary>
''' Business rules for impacted assets of each company. It is reached only through getInstance,
''' because the constructor is private.
''' </summary>
Public Class GestorActivoImpactado

    ''' <summary>
    ''' Instancia al gestor del activo impactado
    ''' </summary>
    Private Shared instance As GestorActivoImpactado = Nothing


    ''' <summary>
    ''' Methodo Constructor
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Retorna la instancia actual del gestor
    ''' </summary>
    ''' <returns>instancia al gestor</returns>
    Public Shared Function getInstance() As GestorActivoImpactado
        ' The instance is created on the first call and reused. The methods look up their DAO and
        ' database on every call.
        If IsNothing(instance) Then
            instance = New GestorActivoImpactado()
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Almacena un objeto activo impactado
    ''' </summary>
    ''' <param name="activoImpactado">Activo que afecta a un equipo</param>
    Public Sub GuardarActivoImpactado(ByVal activoImpactado As DsActivoImpactado)

        Dim daoActivoImpactado As IDaoActivoImpactado = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActivoImpactado), IDaoActivoImpactado)
        ' Only the first row is checked. The asset description must be unique within that row's
        ' company.
        Dim obtenerActivoImpactado = daoActivoImpactado.ConsultarActivoImpactadoPoridEmpresaAnddescripcionActivo(activoImpactado.TblActivoImpactado(0).idEmpresa, activoImpactado.TblActivoImpactado(0).descripcionActivo)

        If obtenerActivoImpactado.TblActivoImpactado.Count > 0 Then
            ' The same idActivo means the record being edited, which may keep its description. A
            ' different id means the description is already taken, and nothing is written.
            If obtenerActivoImpactado.TblActivoImpactado(0).idActivo <> activoImpactado.TblActivoImpactado(0).idActivo Then
                Dim exceptionLogicaNegocio As New ExceptionLogicaNegocio
                Dim errorLogicaNegocio As New ErrorLogicaNegocio
                errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ActivoImpactadoExistePorConsultarActivoImpactadoPoridEmpresaAnddescripcionActivo, activoImpactado.TblActivoImpactado(0).descripcionActivo)
                exceptionLogicaNegocio.agregarError(errorLogicaNegocio)
                Throw exceptionLogicaNegocio
            End If
        End If


        ' The connection is obtained after validation, so a rejected save never opens a
        ' transaction.
        Dim dataBase As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            dataBase.BeginTran()
            Dim nuevoActivoImpactadoId = daoActivoImpactado.GuardarActivoImpactado(activoImpactado, dataBase)
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Retornar activo impactado por id de activo
    ''' </summary>
    ''' <param name="idActivo">id del activo</param>
    ''' <returns>Activo Impactado</returns>
    Public Function ConsultarActivoImpactadoPoridActivo(ByVal idActivo As Integer) As DsActivoImpactado
        Dim daoActivoImpactado As IDaoActivoImpactado = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActivoImpactado), IDaoActivoImpactado)
        Return daoActivoImpactado.ConsultarActivoImpactadoPoridActivo(idActivo)
    End Function

    ''' <summary>
    ''' Retornar activo impactado por id de empresa
    ''' </summary>
    ''' <param name="idEmpresa">id de la empresa</param>
    ''' <returns>Activo Impactado</returns>
    Public Function ConsultarActivoImpactadoPoridEmpresa(ByVal idEmpresa As Integer) As DsActivoImpactado
        Dim daoActivoImpactado As IDaoActivoImpactado = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActivoImpactado), IDaoActivoImpactado)
        Return daoActivoImpactado.ConsultarActivoImpactadoPoridEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Retornar el activo impactado por empresa y descripcion
    ''' </summary>
    ''' <param name="idEmpresa">empresa del activo impactado</param>
    ''' <param name="descripcionActivo">descripción del activo impactado</param>
    ''' <returns>Activo Impactado</returns>
    Public Function ConsultarActivoImpactadoPoridEmpresaAnddescripcionActivo(ByVal idEmpresa As Integer, ByVal descripcionActivo As String) As DsActivoImpactado
        Dim daoActivoImpactado As IDaoActivoImpactado = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActivoImpactado), IDaoActivoImpactado)
        Return daoActivoImpactado.ConsultarActivoImpactadoPoridEmpresaAnddescripcionActivo(idEmpresa, descripcionActivo)
    End Function

    ''' <summary>
    ''' Elimina un activo impactado
    ''' </summary>
    ''' <param name="id">identificador del activo impactado</param>
    Public Sub EliminarActivoImpactado(ByVal id As Integer)
        Dim daoActivoImpactado As IDaoActivoImpactado = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActivoImpactado), IDaoActivoImpactado)
        ' The value is a count of uses in threat studies, despite its name. Any use blocks the
        ' delete.
        Dim IdSeguimiento As Integer = daoActivoImpactado.ContarActivoImpactadoEnEstudioAmenazaActivo(id)

        If IdSeguimiento > 0 Then
            Dim exceptionLogicaNegocio As New ExceptionLogicaNegocio
            Dim errorLogicaNegocio As New ErrorLogicaNegocio
            ' The message receives the asset id, not its description.
            errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ActivoImpactadoExistenteEnAmenazaImpactaActivo, id)
            exceptionLogicaNegocio.agregarError(errorLogicaNegocio)
            Throw exceptionLogicaNegocio
        End If

        ' The delete runs only when no study references the asset.
        Dim dataBase As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            dataBase.BeginTran()
            daoActivoImpactado.EliminarActivoImpactado(id, dataBase)
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Consulta todos los Activo Impactado que tengan asocidada la descripcion dada como
    ''' parametro por medio del identificador de empresa
    ''' </summary>
    ''' <param name="descripcion">Descripcion del Activo Impactado</param>
    ''' <param name="idEmpresa">Id de la empresa del Activo Impactado</param>
    Public Function BuscarActivoPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsActivoImpactado

        Dim daoActivoImpactado As IDaoActivoImpactado = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActivoImpactado), IDaoActivoImpactado)
        ' This runs the same query as the duplicate check in GuardarActivoImpactado, so a search
        ' by description returns what that check would see.
        Return daoActivoImpactado.ConsultarActivoImpactadoPoridEmpresaAnddescripcionActivo(idEmpresa, descripcion)

    End Function

    ''' <summary>
    ''' Consulta el activo impactado con el identificador de activo impactado
    ''' y la empresa correspondiente
    ''' </summary>
    ''' <param name="idActivo">Id del activo impactado</param>
    ''' <param name="idEmpresa">Id de la empresa</param>
    ''' <returns>Retorna un objeto DsActivoImpactado</returns>
    Public Function BuscarActivoPorIdentificador(ByVal idActivo As Integer, ByVal idEmpresa As Integer) As DsActivoImpactado

        Dim daoActivoImpactado As IDaoActivoImpactado = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActivoImpactado), IDaoActivoImpactado)
        ' Both id and company must match, so an asset from another company yields an empty
        ' dataset.
        Return daoActivoImpactado.ConsultarActivoImpactadoPoridActivoAndidEmpresa(idActivo, idEmpresa)

    End Function
End Class
End Namespace
