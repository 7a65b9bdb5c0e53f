Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace GestorBCP
''' <summary>
''' Business rules for the area types of each company and for linking them to organizational areas.
''' It is reached only through getInstance, because the constructor is private.
''' </summary>
Public Class GestorTipoDeArea


    ''' <summary>
    ''' Instancia al gestor TipoDeArea
    ''' </summary>
    Private Shared instance As GestorTipoDeArea = Nothing

    ''' <summary>
    ''' Methodo Constructor
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Retorna la instancia actual del gestor
    ''' </summary>
    ''' <returns>instancia al gestor</returns>
    Public Shared Function getInstance() As GestorTipoDeArea
        ' The instance is created on the first call and reused afterwards. It holds no other
        ' state, since every method looks up its DAO and database on each call.
        If IsNothing(instance) Then
            instance = New GestorTipoDeArea()
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Retorna una lista de los tipos de Area
    ''' </summary>
    ''' <param name="idEmpresa">Empresa a la cual pertenece los tipos de area</param>
    ''' <returns>Tipos de area</returns>
    Public Function ConsultarTiposDeAreaPorEmpresa(ByVal idEmpresa As Integer) As DsTipoArea

        Dim daoTipoArea As IDaoTipoDeArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoDeArea), IDaoTipoDeArea)
        Return daoTipoArea.ConsultarTiposDeAreaPorEmpresa(idEmpresa)

    End Function

    ''' <summary>
    ''' Retorna el tipo de area que le corresponda al identificador dado
    ''' </summary>
    ''' <param name="idEmpresa">Empresa a la cual pertenece los tipos de area</param>
    ''' <param name="idTipoArea">Identificador del tipo de area</param>
    Public Function ConsultarTipoAreaPorIdentificador(ByVal idTipoArea As Integer, ByVal idEmpresa As Integer) As DsTipoArea

        Dim daoTipoArea As IDaoTipoDeArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoDeArea), IDaoTipoDeArea)
        Return daoTipoArea.ConsultarTipoAreaPorIdentificador(idTipoArea, idEmpresa)

    End Function

    ''' <summary>
    ''' retorna el tipo de area que este asociado a una descripcion
    ''' </summary>
    ''' <param name="descripcionTipoArea">descripcion del tipo de area</param>
    ''' <param name="idEmpresa">Empresa del tipo de area</param>
    Public Function ConsultarTipoAreaPorDescripcion(ByVal descripcionTipoArea As String, ByVal idEmpresa As Integer) As DsTipoArea

        Dim daoTipoArea As IDaoTipoDeArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoDeArea), IDaoTipoDeArea)
        Return daoTipoArea.ConsultarTipoAreaPorDescripcion(descripcionTipoArea, idEmpresa)

    End Function

    ''' <summary>
    ''' Retorna el tipo de area que le corresponda al identificador dado
    ''' </summary>
    ''' <param name="idTipoArea">Identificador del tipo de area</param>
    Public Function ConsultarTipoDeAreaPorId(ByVal idTipoArea As Integer) As DsTipoArea

        Dim daoTipoArea As IDaoTipoDeArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoDeArea), IDaoTipoDeArea)
        Return daoTipoArea.ConsultarTipoDeAreaPorId(idTipoArea)

    End Function

    ''' <summary>
    ''' Almancena un Tipo de area
    ''' </summary>
    ''' <param name="tipoArea">Tipo de area a almacenar</param>
    Public Function GuardarTipoArea(ByVal tipoArea As DsTipoArea)

        Dim daoTipoArea As IDaoTipoDeArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoDeArea), IDaoTipoDeArea)
        ' Only the first row of the incoming dataset is validated. The description must be unique
        ' within that row's company.
        Dim ObtenerTipoAreaTemp = daoTipoArea.ConsultarTipoAreaPorNombreAndIdEmpresaParaGuardarTipoArea(tipoArea.TblTipoArea(0).idEmpresa, tipoArea.TblTipoArea(0).descripcionTipoArea)

        ' A match carrying the same idTipoArea is the record being edited, so saving it under its
        ' own description passes. Any other id with that description in the company is a
        ' duplicate, and the save aborts before a transaction is opened.
        If ObtenerTipoAreaTemp.TblTipoArea.Count > 0 AndAlso ObtenerTipoAreaTemp.TblTipoArea(0).idTipoArea <> tipoArea.TblTipoArea(0).idTipoArea Then
            Dim exceptionLogicaNegocio As New ExceptionLogicaNegocio
            Dim errorLogicaNegocio As New ErrorLogicaNegocio()
            errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorTipoAreaRepetido, tipoArea.TblTipoArea(0).descripcionTipoArea)
            exceptionLogicaNegocio.agregarError(errorLogicaNegocio)
            Throw exceptionLogicaNegocio
        End If

        ' The database handle is obtained only after validation, so a rejected save never begins a
        ' transaction.
        Dim dataBase As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try

            ' Begin, save and commit run in this order inside the Try, so a failure at any of them
            ' reaches the rollback.
            dataBase.BeginTran()
            Dim idTipoArea As Integer = daoTipoArea.GuardarTipoArea(tipoArea, dataBase)
            dataBase.CommitTran()

            ' The value returned is whatever id the DAO reports for the saved row.
            Return idTipoArea

        Catch ex As Exception

            ' The transaction is undone and the same exception is thrown on to the caller.
            dataBase.RollbackTran()
            Throw ex

        Finally

            ' Close runs after either the commit or the rollback, on every path.
            dataBase.Close()

        End Try
    End Function


    ''' <summary>
    ''' Retorna una lista de Areas Organizacionales(Dataset)
    ''' que pertenezcan a la relacion areaTipoArea con el
    ''' identificador del tipo de area dado como parametro
    ''' </summary>
    ''' <param name="idTipoArea">Identificador de tipo de area</param>
    ''' <returns>Lista de areas organizacionales</returns>
    ''' <remarks>Utilizado para
    ''' - Listar las areas organizacional asociadas a ese tipo de area</remarks>
    Public Function ConsultarAreasAsociadasATipoArea(ByVal idTipoArea As Integer) As DsAreaOrganizacional

        Dim daoTipoArea As IDaoTipoDeArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoDeArea), IDaoTipoDeArea)
        Return daoTipoArea.ConsultarAreasAsociadasATipoArea(idTipoArea)

    End Function

    ''' <summary>
    ''' Elimina la relacion tipoArea Area que existe con la
    ''' id de area dada como parametro
    ''' </summary>
    ''' <param name="idArea">Identificador del area</param>
    Public Sub EliminarRelacionTipoAreaArea(ByVal idArea As Integer)

        Dim daoTipoArea As IDaoTipoDeArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoDeArea), IDaoTipoDeArea)
        Dim dataBase As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Try
            dataBase.BeginTran()
            ' The link for the area is removed inside its own transaction. If this fails, the
            ' rollback leaves the link as it was.
            daoTipoArea.EliminarRelacionTipoAreaArea(idArea, dataBase)
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Retorna una lista de Areas Organizacionales(Dataset)
    ''' de la empresa(parametro) que no esten asociadas al
    ''' tipo de area
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <param name="idTipoArea">Identificador del tipo de area</param>
    ''' <returns>Areas organizacionales</returns>
    Public Function ConsultarAreasDeEmpresaSinAsociarATipoArea(ByVal idEmpresa As Integer, ByVal idTipoArea As Integer) As DsAreaOrganizacional

        Dim daoTipoArea As IDaoTipoDeArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoDeArea), IDaoTipoDeArea)
        Return daoTipoArea.ConsultarAreasDeEmpresaSinAsociarATipoArea(idEmpresa, idTipoArea)

    End Function

    ''' <summary>
    ''' Establece una relacion de tipoArea con el identificador de
    ''' area dado como parametro
    ''' </summary>
    ''' <param name="idArea">Identificador del area</param>
    ''' <param name="idTipoArea">Identificador del TipoArea</param>
    Public Sub EstablecerRelacionTipoAreaArea(ByVal idArea As Integer, ByVal idTipoArea As Integer)

        Dim daoTipoArea As IDaoTipoDeArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoDeArea), IDaoTipoDeArea)
        Dim dataBase As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Try
            dataBase.BeginTran()
            ' The link is written in its own transaction, so a failure leaves no partial relation.
            daoTipoArea.EstablecerRelacionTipoAreaArea(idArea, idTipoArea, dataBase)
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub
End Class
End Namespace
